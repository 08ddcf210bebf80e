<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kza_kan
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

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NUM1 = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NUM2 = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NUM3 = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NUM4 = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CMB1 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CMB2 = New System.Windows.Forms.ComboBox()
        Me.CHK1 = New System.Windows.Forms.CheckBox()
        Me.CHK2 = New System.Windows.Forms.CheckBox()
        Me.CHK3 = New System.Windows.Forms.CheckBox()
        Me.CmdUpd = New System.Windows.Forms.Button()
        CType(Me.NUM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "停止時間(秒)"
        '
        'NUM1
        '
        Me.NUM1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUM1.Location = New System.Drawing.Point(240, 16)
        Me.NUM1.Maximum = 60
        Me.NUM1.Minimum = 0
        Me.NUM1.Name = "NUM1"
        Me.NUM1.Size = New System.Drawing.Size(70, 22)
        Me.NUM1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "リーチ時間(秒)"
        '
        'NUM2
        '
        Me.NUM2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUM2.Location = New System.Drawing.Point(240, 48)
        Me.NUM2.Maximum = 60
        Me.NUM2.Minimum = 0
        Me.NUM2.Name = "NUM2"
        Me.NUM2.Size = New System.Drawing.Size(70, 22)
        Me.NUM2.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "フラッシュ時間(秒)"
        '
        'NUM3
        '
        Me.NUM3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUM3.Location = New System.Drawing.Point(240, 80)
        Me.NUM3.Maximum = 60
        Me.NUM3.Minimum = 0
        Me.NUM3.Name = "NUM3"
        Me.NUM3.Size = New System.Drawing.Size(70, 22)
        Me.NUM3.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(135, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "結果表示時間(秒)"
        '
        'NUM4
        '
        Me.NUM4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUM4.Location = New System.Drawing.Point(240, 112)
        Me.NUM4.Maximum = 60
        Me.NUM4.Minimum = 0
        Me.NUM4.Name = "NUM4"
        Me.NUM4.Size = New System.Drawing.Size(70, 22)
        Me.NUM4.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 146)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "回転方向"
        '
        'CMB1
        '
        Me.CMB1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMB1.Location = New System.Drawing.Point(240, 144)
        Me.CMB1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB1.Items.AddRange(New Object() {"1:縦回転1", "2:縦回転2", "3:横回転1", "4:横回転2", "5:縦回転交互", "6:横回転交互", "7:順番", "8:ランダム", "9:クリック位置"})
        Me.CMB1.Name = "CMB1"
        Me.CMB1.Size = New System.Drawing.Size(200, 23)
        Me.CMB1.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(14, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 15)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "開始位置"
        '
        'CMB2
        '
        Me.CMB2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMB2.Location = New System.Drawing.Point(240, 176)
        Me.CMB2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB2.Name = "CMB2"
        Me.CMB2.Size = New System.Drawing.Size(200, 23)
        Me.CMB2.TabIndex = 11
        '
        'CHK1
        '
        Me.CHK1.AutoSize = True
        Me.CHK1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CHK1.Location = New System.Drawing.Point(14, 214)
        Me.CHK1.Name = "CHK1"
        Me.CHK1.Size = New System.Drawing.Size(200, 19)
        Me.CHK1.TabIndex = 12
        Me.CHK1.Text = "Enterキーで停止する"
        '
        'CHK2
        '
        Me.CHK2.AutoSize = True
        Me.CHK2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CHK2.Location = New System.Drawing.Point(14, 244)
        Me.CHK2.Name = "CHK2"
        Me.CHK2.Size = New System.Drawing.Size(245, 19)
        Me.CHK2.TabIndex = 13
        Me.CHK2.Text = "右クリックで当選状況を表示する"
        '
        'CHK3
        '
        Me.CHK3.AutoSize = True
        Me.CHK3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CHK3.Location = New System.Drawing.Point(14, 274)
        Me.CHK3.Name = "CHK3"
        Me.CHK3.Size = New System.Drawing.Size(155, 19)
        Me.CHK3.TabIndex = 14
        Me.CHK3.Text = "抽選ログを記録する"
        '
        'CmdUpd
        '
        Me.CmdUpd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdUpd.Location = New System.Drawing.Point(366, 350)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(88, 25)
        Me.CmdUpd.TabIndex = 15
        Me.CmdUpd.Text = "登録(&S)"
        Me.CmdUpd.UseVisualStyleBackColor = True
        '
        'kza_kan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 390)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NUM1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NUM2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.NUM3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.NUM4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CMB1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CMB2)
        Me.Controls.Add(Me.CHK1)
        Me.Controls.Add(Me.CHK2)
        Me.Controls.Add(Me.CHK3)
        Me.Controls.Add(Me.CmdUpd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "kza_kan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定１‐基本動作"
        CType(Me.NUM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NUM1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NUM2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NUM3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NUM4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CMB1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CMB2 As System.Windows.Forms.ComboBox
    Friend WithEvents CHK1 As System.Windows.Forms.CheckBox
    Friend WithEvents CHK2 As System.Windows.Forms.CheckBox
    Friend WithEvents CHK3 As System.Windows.Forms.CheckBox
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
End Class
