<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class k_tr4
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PIC1 As System.Windows.Forms.PictureBox
    Friend WithEvents LL2 As System.Windows.Forms.Label
    Friend WithEvents CmdS1 As System.Windows.Forms.Button
    Friend WithEvents TXT1 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LB101 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LL3 As System.Windows.Forms.Label
    Friend WithEvents CmdS2 As System.Windows.Forms.Button
    Friend WithEvents TXT2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CmdD As System.Windows.Forms.Button
    Friend WithEvents CmdE As System.Windows.Forms.Button
    Friend WithEvents CmdG As System.Windows.Forms.Button
    Friend WithEvents CmdF As System.Windows.Forms.Button
    Friend WithEvents BTU1 As System.Windows.Forms.Button
    Friend WithEvents BTR1 As System.Windows.Forms.Button
    Friend WithEvents BTL1 As System.Windows.Forms.Button
    Friend WithEvents BTD1 As System.Windows.Forms.Button
    Friend WithEvents LXXYY As System.Windows.Forms.Label
    Friend WithEvents BHD1 As System.Windows.Forms.Button
    Friend WithEvents BHU1 As System.Windows.Forms.Button
    Friend WithEvents BWL1 As System.Windows.Forms.Button
    Friend WithEvents BWR1 As System.Windows.Forms.Button
    Friend WithEvents LWWHH As System.Windows.Forms.Label
    Friend WithEvents LM1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CmdEdt As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OP3 As System.Windows.Forms.RadioButton
    Friend WithEvents OP2 As System.Windows.Forms.RadioButton
    Friend WithEvents OP1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents OPB2 As System.Windows.Forms.RadioButton
    Friend WithEvents OPB1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmdWaku As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents OPC2 As System.Windows.Forms.RadioButton
    Friend WithEvents OPC1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PIC1 = New System.Windows.Forms.PictureBox()
        Me.LL2 = New System.Windows.Forms.Label()
        Me.CmdS1 = New System.Windows.Forms.Button()
        Me.TXT1 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LB101 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CmdUpd = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LL3 = New System.Windows.Forms.Label()
        Me.CmdS2 = New System.Windows.Forms.Button()
        Me.TXT2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CmdD = New System.Windows.Forms.Button()
        Me.CmdE = New System.Windows.Forms.Button()
        Me.CmdG = New System.Windows.Forms.Button()
        Me.CmdF = New System.Windows.Forms.Button()
        Me.BTU1 = New System.Windows.Forms.Button()
        Me.BTR1 = New System.Windows.Forms.Button()
        Me.BTL1 = New System.Windows.Forms.Button()
        Me.BTD1 = New System.Windows.Forms.Button()
        Me.LXXYY = New System.Windows.Forms.Label()
        Me.BHD1 = New System.Windows.Forms.Button()
        Me.BHU1 = New System.Windows.Forms.Button()
        Me.BWL1 = New System.Windows.Forms.Button()
        Me.BWR1 = New System.Windows.Forms.Button()
        Me.LWWHH = New System.Windows.Forms.Label()
        Me.LM1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmdEdt = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.OP3 = New System.Windows.Forms.RadioButton()
        Me.OP2 = New System.Windows.Forms.RadioButton()
        Me.OP1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.OPB2 = New System.Windows.Forms.RadioButton()
        Me.OPB1 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmdWaku = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.OPC2 = New System.Windows.Forms.RadioButton()
        Me.OPC1 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PIC1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PIC1
        '
        Me.PIC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC1.Location = New System.Drawing.Point(16, 42)
        Me.PIC1.Margin = New System.Windows.Forms.Padding(4)
        Me.PIC1.Name = "PIC1"
        Me.PIC1.Size = New System.Drawing.Size(480, 240)
        Me.PIC1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PIC1.TabIndex = 128
        Me.PIC1.TabStop = False
        '
        'LL2
        '
        Me.LL2.AutoSize = True
        Me.LL2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LL2.Location = New System.Drawing.Point(522, 131)
        Me.LL2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LL2.Name = "LL2"
        Me.LL2.Size = New System.Drawing.Size(56, 15)
        Me.LL2.TabIndex = 157
        Me.LL2.Text = "諸データ"
        '
        'CmdS1
        '
        Me.CmdS1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdS1.Location = New System.Drawing.Point(1201, 132)
        Me.CmdS1.Margin = New System.Windows.Forms.Padding(5)
        Me.CmdS1.Name = "CmdS1"
        Me.CmdS1.Size = New System.Drawing.Size(88, 25)
        Me.CmdS1.TabIndex = 156
        Me.CmdS1.Text = "参照(&S)"
        Me.CmdS1.UseVisualStyleBackColor = True
        '
        'TXT1
        '
        Me.TXT1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT1.Location = New System.Drawing.Point(630, 94)
        Me.TXT1.Margin = New System.Windows.Forms.Padding(5)
        Me.TXT1.Name = "TXT1"
        Me.TXT1.Size = New System.Drawing.Size(660, 22)
        Me.TXT1.TabIndex = 155
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(523, 94)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 15)
        Me.Label17.TabIndex = 154
        Me.Label17.Text = "ファイル名"
        '
        'LB101
        '
        Me.LB101.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB101.Location = New System.Drawing.Point(995, 5)
        Me.LB101.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB101.Name = "LB101"
        Me.LB101.Size = New System.Drawing.Size(294, 19)
        Me.LB101.TabIndex = 164
        Me.LB101.Text = "LB101-画面解像度"
        Me.LB101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(15, 14)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 15)
        Me.Label9.TabIndex = 165
        Me.Label9.Text = "背景画像とドラム"
        '
        'CmdUpd
        '
        Me.CmdUpd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdUpd.Location = New System.Drawing.Point(1202, 444)
        Me.CmdUpd.Margin = New System.Windows.Forms.Padding(5)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(88, 25)
        Me.CmdUpd.TabIndex = 167
        Me.CmdUpd.Text = "登録(&U)"
        Me.CmdUpd.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(528, 425)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 15)
        Me.Label4.TabIndex = 171
        Me.Label4.Text = "位置"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(519, 47)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(67, 15)
        Me.Label16.TabIndex = 194
        Me.Label16.Text = "背景画像"
        '
        'LL3
        '
        Me.LL3.AutoSize = True
        Me.LL3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LL3.Location = New System.Drawing.Point(523, 238)
        Me.LL3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LL3.Name = "LL3"
        Me.LL3.Size = New System.Drawing.Size(56, 15)
        Me.LL3.TabIndex = 199
        Me.LL3.Text = "諸データ"
        '
        'CmdS2
        '
        Me.CmdS2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdS2.Location = New System.Drawing.Point(1201, 238)
        Me.CmdS2.Margin = New System.Windows.Forms.Padding(5)
        Me.CmdS2.Name = "CmdS2"
        Me.CmdS2.Size = New System.Drawing.Size(88, 25)
        Me.CmdS2.TabIndex = 198
        Me.CmdS2.Text = "参照(&T)"
        Me.CmdS2.UseVisualStyleBackColor = True
        '
        'TXT2
        '
        Me.TXT2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT2.Location = New System.Drawing.Point(630, 197)
        Me.TXT2.Margin = New System.Windows.Forms.Padding(5)
        Me.TXT2.Name = "TXT2"
        Me.TXT2.Size = New System.Drawing.Size(657, 22)
        Me.TXT2.TabIndex = 197
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(522, 200)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 15)
        Me.Label2.TabIndex = 196
        Me.Label2.Text = "ファイル名"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(522, 167)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 15)
        Me.Label8.TabIndex = 200
        Me.Label8.Text = "ドラム画像"
        '
        'CmdD
        '
        Me.CmdD.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdD.Location = New System.Drawing.Point(522, 336)
        Me.CmdD.Margin = New System.Windows.Forms.Padding(5)
        Me.CmdD.Name = "CmdD"
        Me.CmdD.Size = New System.Drawing.Size(88, 25)
        Me.CmdD.TabIndex = 201
        Me.CmdD.Text = "最大化(&D)"
        Me.CmdD.UseVisualStyleBackColor = True
        '
        'CmdE
        '
        Me.CmdE.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdE.Location = New System.Drawing.Point(620, 336)
        Me.CmdE.Margin = New System.Windows.Forms.Padding(5)
        Me.CmdE.Name = "CmdE"
        Me.CmdE.Size = New System.Drawing.Size(88, 25)
        Me.CmdE.TabIndex = 202
        Me.CmdE.Text = "ZOOM(&E)"
        Me.CmdE.UseVisualStyleBackColor = True
        '
        'CmdG
        '
        Me.CmdG.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdG.Location = New System.Drawing.Point(816, 336)
        Me.CmdG.Margin = New System.Windows.Forms.Padding(5)
        Me.CmdG.Name = "CmdG"
        Me.CmdG.Size = New System.Drawing.Size(88, 25)
        Me.CmdG.TabIndex = 203
        Me.CmdG.Text = "センター(&G)"
        Me.CmdG.UseVisualStyleBackColor = True
        '
        'CmdF
        '
        Me.CmdF.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdF.Location = New System.Drawing.Point(718, 336)
        Me.CmdF.Margin = New System.Windows.Forms.Padding(5)
        Me.CmdF.Name = "CmdF"
        Me.CmdF.Size = New System.Drawing.Size(88, 25)
        Me.CmdF.TabIndex = 204
        Me.CmdF.Text = "実寸(&F)"
        Me.CmdF.UseVisualStyleBackColor = True
        '
        'BTU1
        '
        Me.BTU1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BTU1.Location = New System.Drawing.Point(662, 394)
        Me.BTU1.Margin = New System.Windows.Forms.Padding(5)
        Me.BTU1.Name = "BTU1"
        Me.BTU1.Size = New System.Drawing.Size(46, 25)
        Me.BTU1.TabIndex = 207
        Me.BTU1.Text = "↑"
        Me.BTU1.UseVisualStyleBackColor = True
        '
        'BTR1
        '
        Me.BTR1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BTR1.Location = New System.Drawing.Point(733, 420)
        Me.BTR1.Margin = New System.Windows.Forms.Padding(5)
        Me.BTR1.Name = "BTR1"
        Me.BTR1.Size = New System.Drawing.Size(46, 25)
        Me.BTR1.TabIndex = 208
        Me.BTR1.Text = "→"
        Me.BTR1.UseVisualStyleBackColor = True
        '
        'BTL1
        '
        Me.BTL1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BTL1.Location = New System.Drawing.Point(597, 420)
        Me.BTL1.Margin = New System.Windows.Forms.Padding(5)
        Me.BTL1.Name = "BTL1"
        Me.BTL1.Size = New System.Drawing.Size(46, 25)
        Me.BTL1.TabIndex = 209
        Me.BTL1.Text = "←"
        Me.BTL1.UseVisualStyleBackColor = True
        '
        'BTD1
        '
        Me.BTD1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BTD1.Location = New System.Drawing.Point(662, 444)
        Me.BTD1.Margin = New System.Windows.Forms.Padding(5)
        Me.BTD1.Name = "BTD1"
        Me.BTD1.Size = New System.Drawing.Size(46, 25)
        Me.BTD1.TabIndex = 210
        Me.BTD1.Text = "↓"
        Me.BTD1.UseVisualStyleBackColor = True
        '
        'LXXYY
        '
        Me.LXXYY.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LXXYY.Location = New System.Drawing.Point(650, 425)
        Me.LXXYY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LXXYY.Name = "LXXYY"
        Me.LXXYY.Size = New System.Drawing.Size(74, 15)
        Me.LXXYY.TabIndex = 211
        Me.LXXYY.Text = "****:****"
        Me.LXXYY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BHD1
        '
        Me.BHD1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BHD1.Location = New System.Drawing.Point(989, 394)
        Me.BHD1.Margin = New System.Windows.Forms.Padding(5)
        Me.BHD1.Name = "BHD1"
        Me.BHD1.Size = New System.Drawing.Size(46, 25)
        Me.BHD1.TabIndex = 213
        Me.BHD1.Text = "減"
        Me.BHD1.UseVisualStyleBackColor = True
        '
        'BHU1
        '
        Me.BHU1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BHU1.Location = New System.Drawing.Point(933, 394)
        Me.BHU1.Margin = New System.Windows.Forms.Padding(5)
        Me.BHU1.Name = "BHU1"
        Me.BHU1.Size = New System.Drawing.Size(46, 25)
        Me.BHU1.TabIndex = 212
        Me.BHU1.Text = "増"
        Me.BHU1.UseVisualStyleBackColor = True
        '
        'BWL1
        '
        Me.BWL1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BWL1.Location = New System.Drawing.Point(933, 444)
        Me.BWL1.Margin = New System.Windows.Forms.Padding(5)
        Me.BWL1.Name = "BWL1"
        Me.BWL1.Size = New System.Drawing.Size(46, 25)
        Me.BWL1.TabIndex = 215
        Me.BWL1.Text = "増"
        Me.BWL1.UseVisualStyleBackColor = True
        '
        'BWR1
        '
        Me.BWR1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BWR1.Location = New System.Drawing.Point(989, 444)
        Me.BWR1.Margin = New System.Windows.Forms.Padding(5)
        Me.BWR1.Name = "BWR1"
        Me.BWR1.Size = New System.Drawing.Size(46, 25)
        Me.BWR1.TabIndex = 214
        Me.BWR1.Text = "減"
        Me.BWR1.UseVisualStyleBackColor = True
        '
        'LWWHH
        '
        Me.LWWHH.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LWWHH.Location = New System.Drawing.Point(944, 424)
        Me.LWWHH.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LWWHH.Name = "LWWHH"
        Me.LWWHH.Size = New System.Drawing.Size(74, 15)
        Me.LWWHH.TabIndex = 216
        Me.LWWHH.Text = "****:****"
        Me.LWWHH.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LM1
        '
        Me.LM1.AutoSize = True
        Me.LM1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LM1.Location = New System.Drawing.Point(889, 413)
        Me.LM1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LM1.Name = "LM1"
        Me.LM1.Size = New System.Drawing.Size(22, 15)
        Me.LM1.TabIndex = 205
        Me.LM1.Text = "高"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(889, 444)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 15)
        Me.Label1.TabIndex = 217
        Me.Label1.Text = "幅"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(822, 424)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 15)
        Me.Label5.TabIndex = 218
        Me.Label5.Text = "サイズ"
        '
        'CmdEdt
        '
        Me.CmdEdt.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdEdt.Location = New System.Drawing.Point(914, 336)
        Me.CmdEdt.Margin = New System.Windows.Forms.Padding(5)
        Me.CmdEdt.Name = "CmdEdt"
        Me.CmdEdt.Size = New System.Drawing.Size(88, 25)
        Me.CmdEdt.TabIndex = 219
        Me.CmdEdt.Text = "編集(&H)"
        Me.CmdEdt.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.OP3)
        Me.GroupBox1.Controls.Add(Me.OP2)
        Me.GroupBox1.Controls.Add(Me.OP1)
        Me.GroupBox1.Location = New System.Drawing.Point(630, 31)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(267, 41)
        Me.GroupBox1.TabIndex = 220
        Me.GroupBox1.TabStop = False
        '
        'OP3
        '
        Me.OP3.AutoSize = True
        Me.OP3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OP3.Location = New System.Drawing.Point(184, 12)
        Me.OP3.Name = "OP3"
        Me.OP3.Size = New System.Drawing.Size(55, 19)
        Me.OP3.TabIndex = 2
        Me.OP3.TabStop = True
        Me.OP3.Text = "画像"
        Me.OP3.UseVisualStyleBackColor = True
        '
        'OP2
        '
        Me.OP2.AutoSize = True
        Me.OP2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OP2.Location = New System.Drawing.Point(98, 12)
        Me.OP2.Name = "OP2"
        Me.OP2.Size = New System.Drawing.Size(55, 19)
        Me.OP2.TabIndex = 1
        Me.OP2.TabStop = True
        Me.OP2.Text = "透過"
        Me.OP2.UseVisualStyleBackColor = True
        '
        'OP1
        '
        Me.OP1.AutoSize = True
        Me.OP1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OP1.Location = New System.Drawing.Point(24, 12)
        Me.OP1.Name = "OP1"
        Me.OP1.Size = New System.Drawing.Size(40, 19)
        Me.OP1.TabIndex = 0
        Me.OP1.TabStop = True
        Me.OP1.Text = "無"
        Me.OP1.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.OPB2)
        Me.GroupBox8.Controls.Add(Me.OPB1)
        Me.GroupBox8.Location = New System.Drawing.Point(1037, 32)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Size = New System.Drawing.Size(203, 40)
        Me.GroupBox8.TabIndex = 224
        Me.GroupBox8.TabStop = False
        '
        'OPB2
        '
        Me.OPB2.AutoSize = True
        Me.OPB2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OPB2.Location = New System.Drawing.Point(109, 13)
        Me.OPB2.Margin = New System.Windows.Forms.Padding(4)
        Me.OPB2.Name = "OPB2"
        Me.OPB2.Size = New System.Drawing.Size(71, 19)
        Me.OPB2.TabIndex = 1
        Me.OPB2.TabStop = True
        Me.OPB2.Text = "システム"
        Me.OPB2.UseVisualStyleBackColor = True
        '
        'OPB1
        '
        Me.OPB1.AutoSize = True
        Me.OPB1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OPB1.Location = New System.Drawing.Point(27, 12)
        Me.OPB1.Margin = New System.Windows.Forms.Padding(4)
        Me.OPB1.Name = "OPB1"
        Me.OPB1.Size = New System.Drawing.Size(70, 19)
        Me.OPB1.TabIndex = 0
        Me.OPB1.Text = "最前面"
        Me.OPB1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(931, 48)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 15)
        Me.Label3.TabIndex = 225
        Me.Label3.Text = "表示順"
        '
        'CmdWaku
        '
        Me.CmdWaku.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdWaku.Location = New System.Drawing.Point(1202, 336)
        Me.CmdWaku.Margin = New System.Windows.Forms.Padding(5)
        Me.CmdWaku.Name = "CmdWaku"
        Me.CmdWaku.Size = New System.Drawing.Size(88, 25)
        Me.CmdWaku.TabIndex = 226
        Me.CmdWaku.Text = "枠線(&X)"
        Me.CmdWaku.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.OPC2)
        Me.GroupBox2.Controls.Add(Me.OPC1)
        Me.GroupBox2.Location = New System.Drawing.Point(635, 267)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(203, 40)
        Me.GroupBox2.TabIndex = 227
        Me.GroupBox2.TabStop = False
        '
        'OPC2
        '
        Me.OPC2.AutoSize = True
        Me.OPC2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OPC2.Location = New System.Drawing.Point(109, 13)
        Me.OPC2.Margin = New System.Windows.Forms.Padding(4)
        Me.OPC2.Name = "OPC2"
        Me.OPC2.Size = New System.Drawing.Size(61, 19)
        Me.OPC2.TabIndex = 1
        Me.OPC2.TabStop = True
        Me.OPC2.Text = "しない"
        Me.OPC2.UseVisualStyleBackColor = True
        '
        'OPC1
        '
        Me.OPC1.AutoSize = True
        Me.OPC1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OPC1.Location = New System.Drawing.Point(27, 12)
        Me.OPC1.Margin = New System.Windows.Forms.Padding(4)
        Me.OPC1.Name = "OPC1"
        Me.OPC1.Size = New System.Drawing.Size(49, 19)
        Me.OPC1.TabIndex = 0
        Me.OPC1.Text = "する"
        Me.ToolTip1.SetToolTip(Me.OPC1, "ボーダースタイルほ変更できるようにします。")
        Me.OPC1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(523, 281)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 15)
        Me.Label6.TabIndex = 228
        Me.Label6.Text = "表示コントロール"
        '
        'k_tr4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1300, 485)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CmdWaku)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CmdEdt)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LWWHH)
        Me.Controls.Add(Me.BWL1)
        Me.Controls.Add(Me.BWR1)
        Me.Controls.Add(Me.BHD1)
        Me.Controls.Add(Me.BHU1)
        Me.Controls.Add(Me.LXXYY)
        Me.Controls.Add(Me.BTD1)
        Me.Controls.Add(Me.BTL1)
        Me.Controls.Add(Me.BTR1)
        Me.Controls.Add(Me.BTU1)
        Me.Controls.Add(Me.LM1)
        Me.Controls.Add(Me.CmdF)
        Me.Controls.Add(Me.CmdG)
        Me.Controls.Add(Me.CmdE)
        Me.Controls.Add(Me.CmdD)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.LL3)
        Me.Controls.Add(Me.CmdS2)
        Me.Controls.Add(Me.TXT2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CmdUpd)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.LB101)
        Me.Controls.Add(Me.LL2)
        Me.Controls.Add(Me.CmdS1)
        Me.Controls.Add(Me.TXT1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.PIC1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "k_tr4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ツール‐背景・ドラム"
        CType(Me.PIC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
