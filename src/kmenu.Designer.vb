<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kmenu
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(kmenu))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.MN100 = New System.Windows.Forms.ToolStripMenuItem
        Me.MN105 = New System.Windows.Forms.ToolStripMenuItem
        Me.LN106 = New System.Windows.Forms.ToolStripSeparator
        Me.MN106 = New System.Windows.Forms.ToolStripMenuItem
        Me.LN107 = New System.Windows.Forms.ToolStripSeparator
        Me.MN107 = New System.Windows.Forms.ToolStripMenuItem
        Me.LN108 = New System.Windows.Forms.ToolStripSeparator
        Me.設定ファイルDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MN108 = New System.Windows.Forms.ToolStripMenuItem
        Me.MN200 = New System.Windows.Forms.ToolStripMenuItem
        Me.MN201 = New System.Windows.Forms.ToolStripMenuItem
        Me.MN202 = New System.Windows.Forms.ToolStripMenuItem
        Me.LN203 = New System.Windows.Forms.ToolStripSeparator
        Me.MN203 = New System.Windows.Forms.ToolStripMenuItem
        Me.MN204 = New System.Windows.Forms.ToolStripMenuItem
        Me.MN700 = New System.Windows.Forms.ToolStripMenuItem
        Me.MN710 = New System.Windows.Forms.ToolStripMenuItem
        Me.MN720 = New System.Windows.Forms.ToolStripMenuItem
        Me.MN730 = New System.Windows.Forms.ToolStripMenuItem
        Me.MN740 = New System.Windows.Forms.ToolStripMenuItem
        Me.MN900 = New System.Windows.Forms.ToolStripMenuItem
        Me.MN901 = New System.Windows.Forms.ToolStripMenuItem
        Me.MN902 = New System.Windows.Forms.ToolStripMenuItem
        Me.MN905 = New System.Windows.Forms.ToolStripMenuItem
        Me.NM950 = New System.Windows.Forms.ToolStripMenuItem
        Me.NM916 = New System.Windows.Forms.ToolStripMenuItem
        Me.LN903 = New System.Windows.Forms.ToolStripSeparator
        Me.MN903 = New System.Windows.Forms.ToolStripMenuItem
        Me.MN800 = New System.Windows.Forms.ToolStripMenuItem
        Me.MN801 = New System.Windows.Forms.ToolStripMenuItem
        Me.MN802 = New System.Windows.Forms.ToolStripMenuItem
        Me.MN805 = New System.Windows.Forms.ToolStripMenuItem
        Me.LB5 = New System.Windows.Forms.Label
        Me.LB3 = New System.Windows.Forms.Label
        Me.LB8 = New System.Windows.Forms.Label
        Me.LB6 = New System.Windows.Forms.Label
        Me.LBX = New System.Windows.Forms.Label
        Me.LB7 = New System.Windows.Forms.Label
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN100, Me.MN200, Me.MN700, Me.MN900, Me.MN800})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(626, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MN100
        '
        Me.MN100.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN105, Me.LN106, Me.MN106, Me.LN107, Me.MN107, Me.LN108, Me.設定ファイルDToolStripMenuItem, Me.MN108})
        Me.MN100.Name = "MN100"
        Me.MN100.Size = New System.Drawing.Size(62, 20)
        Me.MN100.Text = "ゲーム(&A)"
        '
        'MN105
        '
        Me.MN105.Image = CType(resources.GetObject("MN105.Image"), System.Drawing.Image)
        Me.MN105.Name = "MN105"
        Me.MN105.Size = New System.Drawing.Size(148, 22)
        Me.MN105.Text = "プレイ(&A)"
        '
        'LN106
        '
        Me.LN106.Name = "LN106"
        Me.LN106.Size = New System.Drawing.Size(145, 6)
        '
        'MN106
        '
        Me.MN106.Name = "MN106"
        Me.MN106.Size = New System.Drawing.Size(148, 22)
        Me.MN106.Text = "当選状況(&B)"
        '
        'LN107
        '
        Me.LN107.Name = "LN107"
        Me.LN107.Size = New System.Drawing.Size(145, 6)
        '
        'MN107
        '
        Me.MN107.Image = CType(resources.GetObject("MN107.Image"), System.Drawing.Image)
        Me.MN107.Name = "MN107"
        Me.MN107.Size = New System.Drawing.Size(148, 22)
        Me.MN107.Text = "新規ゲーム(&C)"
        '
        'LN108
        '
        Me.LN108.Name = "LN108"
        Me.LN108.Size = New System.Drawing.Size(145, 6)
        '
        '設定ファイルDToolStripMenuItem
        '
        Me.設定ファイルDToolStripMenuItem.Name = "設定ファイルDToolStripMenuItem"
        Me.設定ファイルDToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.設定ファイルDToolStripMenuItem.Text = "設定ファイル(&D)"
        '
        'MN108
        '
        Me.MN108.Image = CType(resources.GetObject("MN108.Image"), System.Drawing.Image)
        Me.MN108.Name = "MN108"
        Me.MN108.Size = New System.Drawing.Size(148, 22)
        Me.MN108.Text = "終了(&X)"
        '
        'MN200
        '
        Me.MN200.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN201, Me.MN202, Me.LN203, Me.MN203, Me.MN204})
        Me.MN200.Name = "MN200"
        Me.MN200.Size = New System.Drawing.Size(70, 20)
        Me.MN200.Text = "設定１(&B)"
        '
        'MN201
        '
        Me.MN201.Name = "MN201"
        Me.MN201.Size = New System.Drawing.Size(143, 22)
        Me.MN201.Text = "種類/表現(&A)"
        '
        'MN202
        '
        Me.MN202.Name = "MN202"
        Me.MN202.Size = New System.Drawing.Size(143, 22)
        Me.MN202.Text = "本数/確率(&B)"
        '
        'LN203
        '
        Me.LN203.Name = "LN203"
        Me.LN203.Size = New System.Drawing.Size(140, 6)
        '
        'MN203
        '
        Me.MN203.Image = CType(resources.GetObject("MN203.Image"), System.Drawing.Image)
        Me.MN203.Name = "MN203"
        Me.MN203.Size = New System.Drawing.Size(143, 22)
        Me.MN203.Text = "基本動作(&C)"
        '
        'MN204
        '
        Me.MN204.Image = CType(resources.GetObject("MN204.Image"), System.Drawing.Image)
        Me.MN204.Name = "MN204"
        Me.MN204.Size = New System.Drawing.Size(143, 22)
        Me.MN204.Text = "サウンド(&D)"
        '
        'MN700
        '
        Me.MN700.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN710, Me.MN720, Me.MN730, Me.MN740})
        Me.MN700.Name = "MN700"
        Me.MN700.Size = New System.Drawing.Size(71, 20)
        Me.MN700.Text = "設定２(&G)"
        '
        'MN710
        '
        Me.MN710.Image = CType(resources.GetObject("MN710.Image"), System.Drawing.Image)
        Me.MN710.Name = "MN710"
        Me.MN710.Size = New System.Drawing.Size(121, 22)
        Me.MN710.Text = "ドラム(&A)"
        '
        'MN720
        '
        Me.MN720.Image = CType(resources.GetObject("MN720.Image"), System.Drawing.Image)
        Me.MN720.Name = "MN720"
        Me.MN720.Size = New System.Drawing.Size(121, 22)
        Me.MN720.Text = "背景T(&B)"
        '
        'MN730
        '
        Me.MN730.Image = CType(resources.GetObject("MN730.Image"), System.Drawing.Image)
        Me.MN730.Name = "MN730"
        Me.MN730.Size = New System.Drawing.Size(121, 22)
        Me.MN730.Text = "背景G(&C)"
        '
        'MN740
        '
        Me.MN740.Image = CType(resources.GetObject("MN740.Image"), System.Drawing.Image)
        Me.MN740.Name = "MN740"
        Me.MN740.Size = New System.Drawing.Size(121, 22)
        Me.MN740.Text = "動作(&C)"
        '
        'MN900
        '
        Me.MN900.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN901, Me.MN902, Me.MN905, Me.NM950, Me.NM916, Me.LN903, Me.MN903})
        Me.MN900.Name = "MN900"
        Me.MN900.Size = New System.Drawing.Size(63, 20)
        Me.MN900.Text = "ツール(H)"
        '
        'MN901
        '
        Me.MN901.Image = CType(resources.GetObject("MN901.Image"), System.Drawing.Image)
        Me.MN901.Name = "MN901"
        Me.MN901.Size = New System.Drawing.Size(199, 22)
        Me.MN901.Text = "抽選ログ(&A)"
        '
        'MN902
        '
        Me.MN902.Name = "MN902"
        Me.MN902.Size = New System.Drawing.Size(199, 22)
        Me.MN902.Text = "シュミレ－ション(&B)"
        '
        'MN905
        '
        Me.MN905.Name = "MN905"
        Me.MN905.Size = New System.Drawing.Size(199, 22)
        Me.MN905.Text = "モード(&C)"
        '
        'NM950
        '
        Me.NM950.Name = "NM950"
        Me.NM950.Size = New System.Drawing.Size(199, 22)
        Me.NM950.Text = "フォームサイズ/位置(&D)"
        '
        'NM916
        '
        Me.NM916.Name = "NM916"
        Me.NM916.Size = New System.Drawing.Size(199, 22)
        Me.NM916.Text = "ドラムサイズ/位置/背景(&E)"
        '
        'LN903
        '
        Me.LN903.Name = "LN903"
        Me.LN903.Size = New System.Drawing.Size(196, 6)
        '
        'MN903
        '
        Me.MN903.Name = "MN903"
        Me.MN903.Size = New System.Drawing.Size(199, 22)
        Me.MN903.Text = "初期化(&F)"
        '
        'MN800
        '
        Me.MN800.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN801, Me.MN802, Me.MN805})
        Me.MN800.Name = "MN800"
        Me.MN800.Size = New System.Drawing.Size(65, 20)
        Me.MN800.Text = "ヘルプ(&H)"
        '
        'MN801
        '
        Me.MN801.Image = CType(resources.GetObject("MN801.Image"), System.Drawing.Image)
        Me.MN801.Name = "MN801"
        Me.MN801.Size = New System.Drawing.Size(134, 22)
        Me.MN801.Text = "ヘルプ(&H)"
        '
        'MN802
        '
        Me.MN802.Name = "MN802"
        Me.MN802.Size = New System.Drawing.Size(134, 22)
        Me.MN802.Text = "バージョン(&A)"
        '
        'MN805
        '
        Me.MN805.Name = "MN805"
        Me.MN805.Size = New System.Drawing.Size(134, 22)
        Me.MN805.Text = "ID登録(&B)"
        '
        'LB5
        '
        Me.LB5.AutoSize = True
        Me.LB5.BackColor = System.Drawing.Color.Transparent
        Me.LB5.Font = New System.Drawing.Font("HGS創英角ﾎﾟｯﾌﾟ体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB5.Location = New System.Drawing.Point(26, 46)
        Me.LB5.Name = "LB5"
        Me.LB5.Size = New System.Drawing.Size(218, 19)
        Me.LB5.TabIndex = 1
        Me.LB5.Text = "デモと抽選ソフトウェア"
        '
        'LB3
        '
        Me.LB3.AutoSize = True
        Me.LB3.BackColor = System.Drawing.Color.Transparent
        Me.LB3.Font = New System.Drawing.Font("HG創英角ﾎﾟｯﾌﾟ体", 56.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB3.ForeColor = System.Drawing.Color.Red
        Me.LB3.Location = New System.Drawing.Point(12, 121)
        Me.LB3.Name = "LB3"
        Me.LB3.Size = New System.Drawing.Size(336, 75)
        Me.LB3.TabIndex = 3
        Me.LB3.Text = "くじらだ"
        Me.LB3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB8
        '
        Me.LB8.AutoSize = True
        Me.LB8.BackColor = System.Drawing.Color.Transparent
        Me.LB8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB8.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.LB8.Location = New System.Drawing.Point(26, 262)
        Me.LB8.Name = "LB8"
        Me.LB8.Size = New System.Drawing.Size(280, 15)
        Me.LB8.TabIndex = 4
        Me.LB8.Text = "Copyright(C) Valrenex.Ltd 1997-2023"
        '
        'LB6
        '
        Me.LB6.AutoSize = True
        Me.LB6.BackColor = System.Drawing.Color.Transparent
        Me.LB6.Font = New System.Drawing.Font("HG創英角ﾎﾟｯﾌﾟ体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB6.Location = New System.Drawing.Point(279, 46)
        Me.LB6.Name = "LB6"
        Me.LB6.Size = New System.Drawing.Size(69, 19)
        Me.LB6.TabIndex = 5
        Me.LB6.Text = "試用版"
        Me.LB6.Visible = False
        '
        'LBX
        '
        Me.LBX.AutoSize = True
        Me.LBX.Location = New System.Drawing.Point(27, 183)
        Me.LBX.Name = "LBX"
        Me.LBX.Size = New System.Drawing.Size(0, 12)
        Me.LBX.TabIndex = 6
        '
        'LB7
        '
        Me.LB7.AutoSize = True
        Me.LB7.BackColor = System.Drawing.Color.Transparent
        Me.LB7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LB7.Location = New System.Drawing.Point(26, 72)
        Me.LB7.Name = "LB7"
        Me.LB7.Size = New System.Drawing.Size(203, 13)
        Me.LB7.TabIndex = 19
        Me.LB7.Text = "KUZIRADA Ver7.07 Windows 11/10"
        '
        'kmenu
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(626, 295)
        Me.Controls.Add(Me.LB7)
        Me.Controls.Add(Me.LBX)
        Me.Controls.Add(Me.LB6)
        Me.Controls.Add(Me.LB8)
        Me.Controls.Add(Me.LB3)
        Me.Controls.Add(Me.LB5)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "kmenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "くじらだ "
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MN100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MN107 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LN108 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MN108 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MN800 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MN801 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MN802 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LN106 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LB5 As System.Windows.Forms.Label
    Friend WithEvents LB3 As System.Windows.Forms.Label
    Friend WithEvents LB8 As System.Windows.Forms.Label
    Friend WithEvents LB6 As System.Windows.Forms.Label
    Friend WithEvents LBX As System.Windows.Forms.Label
    Friend WithEvents MN106 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LN107 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LB7 As System.Windows.Forms.Label
    Friend WithEvents MN105 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MN200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MN700 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MN720 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MN710 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MN740 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MN900 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MN901 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MN902 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MN903 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MN905 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LN903 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MN805 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NM916 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MN201 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MN202 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LN203 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MN203 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MN204 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MN730 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 設定ファイルDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NM950 As System.Windows.Forms.ToolStripMenuItem

End Class
