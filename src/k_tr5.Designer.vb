<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class k_tr5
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
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TXT1 = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.OPC1 = New System.Windows.Forms.RadioButton()
        Me.OPC2 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BT3 = New System.Windows.Forms.Button()
        Me.BT2 = New System.Windows.Forms.Button()
        Me.BT1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NUM3 = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.NUM6 = New System.Windows.Forms.NumericUpDown()
        Me.NUM5 = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.NUM4 = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.OPD2 = New System.Windows.Forms.RadioButton()
        Me.OPD1 = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PIC1 = New System.Windows.Forms.PictureBox()
        Me.LB3 = New System.Windows.Forms.Label()
        Me.LB2 = New System.Windows.Forms.Label()
        Me.LB1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmdUpd = New System.Windows.Forms.Button()
        Me.LB111 = New System.Windows.Forms.Label()
        Me.LB101 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RC1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox7.SuspendLayout()
        CType(Me.NUM3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PIC1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label14.Location = New System.Drawing.Point(554, 271)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 15)
        Me.Label14.TabIndex = 251
        Me.Label14.Text = "フォーム名"
        '
        'TXT1
        '
        Me.TXT1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT1.Location = New System.Drawing.Point(649, 269)
        Me.TXT1.Margin = New System.Windows.Forms.Padding(4)
        Me.TXT1.Name = "TXT1"
        Me.TXT1.Size = New System.Drawing.Size(220, 22)
        Me.TXT1.TabIndex = 236
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.OPC1)
        Me.GroupBox7.Controls.Add(Me.OPC2)
        Me.GroupBox7.Location = New System.Drawing.Point(649, 217)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Size = New System.Drawing.Size(220, 40)
        Me.GroupBox7.TabIndex = 249
        Me.GroupBox7.TabStop = False
        '
        'OPC1
        '
        Me.OPC1.AutoSize = True
        Me.OPC1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OPC1.Location = New System.Drawing.Point(25, 15)
        Me.OPC1.Margin = New System.Windows.Forms.Padding(4)
        Me.OPC1.Name = "OPC1"
        Me.OPC1.Size = New System.Drawing.Size(49, 19)
        Me.OPC1.TabIndex = 9
        Me.OPC1.TabStop = True
        Me.OPC1.Text = "する"
        Me.OPC1.UseVisualStyleBackColor = True
        '
        'OPC2
        '
        Me.OPC2.AutoSize = True
        Me.OPC2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OPC2.Location = New System.Drawing.Point(120, 15)
        Me.OPC2.Margin = New System.Windows.Forms.Padding(4)
        Me.OPC2.Name = "OPC2"
        Me.OPC2.Size = New System.Drawing.Size(61, 19)
        Me.OPC2.TabIndex = 10
        Me.OPC2.TabStop = True
        Me.OPC2.Text = "しない"
        Me.OPC2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(553, 231)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 15)
        Me.Label6.TabIndex = 250
        Me.Label6.Text = "スタイル変更"
        '
        'BT3
        '
        Me.BT3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BT3.Location = New System.Drawing.Point(648, 185)
        Me.BT3.Name = "BT3"
        Me.BT3.Size = New System.Drawing.Size(76, 25)
        Me.BT3.TabIndex = 235
        Me.BT3.Text = "コーナー"
        Me.BT3.UseVisualStyleBackColor = True
        '
        'BT2
        '
        Me.BT2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BT2.Location = New System.Drawing.Point(689, 118)
        Me.BT2.Name = "BT2"
        Me.BT2.Size = New System.Drawing.Size(35, 25)
        Me.BT2.TabIndex = 232
        Me.BT2.Text = "小"
        Me.BT2.UseVisualStyleBackColor = True
        '
        'BT1
        '
        Me.BT1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BT1.Location = New System.Drawing.Point(648, 118)
        Me.BT1.Name = "BT1"
        Me.BT1.Size = New System.Drawing.Size(35, 25)
        Me.BT1.TabIndex = 231
        Me.BT1.Text = "大"
        Me.BT1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(735, 88)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 15)
        Me.Label2.TabIndex = 248
        Me.Label2.Text = "高"
        '
        'NUM3
        '
        Me.NUM3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NUM3.Enabled = False
        Me.NUM3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUM3.Location = New System.Drawing.Point(809, 88)
        Me.NUM3.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NUM3.Name = "NUM3"
        Me.NUM3.Size = New System.Drawing.Size(60, 22)
        Me.NUM3.TabIndex = 230
        Me.NUM3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUM3.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(553, 14)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(190, 19)
        Me.Label13.TabIndex = 247
        Me.Label13.Text = "フォームのサイズと位置"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NUM6
        '
        Me.NUM6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NUM6.Enabled = False
        Me.NUM6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUM6.Location = New System.Drawing.Point(809, 154)
        Me.NUM6.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NUM6.Name = "NUM6"
        Me.NUM6.Size = New System.Drawing.Size(60, 22)
        Me.NUM6.TabIndex = 234
        Me.NUM6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUM6.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'NUM5
        '
        Me.NUM5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NUM5.Enabled = False
        Me.NUM5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUM5.Location = New System.Drawing.Point(649, 154)
        Me.NUM5.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NUM5.Name = "NUM5"
        Me.NUM5.Size = New System.Drawing.Size(60, 22)
        Me.NUM5.TabIndex = 233
        Me.NUM5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUM5.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(735, 156)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 15)
        Me.Label9.TabIndex = 246
        Me.Label9.Text = "Ｙ座標"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(553, 156)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 15)
        Me.Label10.TabIndex = 245
        Me.Label10.Text = "X座標"
        '
        'NUM4
        '
        Me.NUM4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NUM4.Enabled = False
        Me.NUM4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUM4.Location = New System.Drawing.Point(648, 86)
        Me.NUM4.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NUM4.Name = "NUM4"
        Me.NUM4.Size = New System.Drawing.Size(60, 22)
        Me.NUM4.TabIndex = 229
        Me.NUM4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUM4.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(553, 90)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(22, 15)
        Me.Label8.TabIndex = 244
        Me.Label8.Text = "幅"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.OPD2)
        Me.GroupBox3.Controls.Add(Me.OPD1)
        Me.GroupBox3.Location = New System.Drawing.Point(649, 37)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(192, 40)
        Me.GroupBox3.TabIndex = 243
        Me.GroupBox3.TabStop = False
        '
        'OPD2
        '
        Me.OPD2.AutoSize = True
        Me.OPD2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OPD2.Location = New System.Drawing.Point(106, 15)
        Me.OPD2.Margin = New System.Windows.Forms.Padding(4)
        Me.OPD2.Name = "OPD2"
        Me.OPD2.Size = New System.Drawing.Size(55, 19)
        Me.OPD2.TabIndex = 1
        Me.OPD2.TabStop = True
        Me.OPD2.Text = "任意"
        Me.OPD2.UseVisualStyleBackColor = True
        '
        'OPD1
        '
        Me.OPD1.AutoSize = True
        Me.OPD1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OPD1.Location = New System.Drawing.Point(25, 15)
        Me.OPD1.Margin = New System.Windows.Forms.Padding(4)
        Me.OPD1.Name = "OPD1"
        Me.OPD1.Size = New System.Drawing.Size(55, 19)
        Me.OPD1.TabIndex = 0
        Me.OPD1.TabStop = True
        Me.OPD1.Text = "最大"
        Me.OPD1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(553, 54)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 15)
        Me.Label7.TabIndex = 242
        Me.Label7.Text = "サイズ"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 14)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 15)
        Me.Label1.TabIndex = 237
        Me.Label1.Text = "抽選画面"
        '
        'PIC1
        '
        Me.PIC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC1.Location = New System.Drawing.Point(16, 37)
        Me.PIC1.Margin = New System.Windows.Forms.Padding(4)
        Me.PIC1.Name = "PIC1"
        Me.PIC1.Size = New System.Drawing.Size(480, 240)
        Me.PIC1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PIC1.TabIndex = 238
        Me.PIC1.TabStop = False
        '
        'LB3
        '
        Me.LB3.AutoSize = True
        Me.LB3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB3.Location = New System.Drawing.Point(646, 400)
        Me.LB3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB3.Name = "LB3"
        Me.LB3.Size = New System.Drawing.Size(33, 15)
        Me.LB3.TabIndex = 259
        Me.LB3.Text = "LB3"
        '
        'LB2
        '
        Me.LB2.AutoSize = True
        Me.LB2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB2.Location = New System.Drawing.Point(646, 368)
        Me.LB2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB2.Name = "LB2"
        Me.LB2.Size = New System.Drawing.Size(33, 15)
        Me.LB2.TabIndex = 258
        Me.LB2.Text = "LB2"
        '
        'LB1
        '
        Me.LB1.AutoSize = True
        Me.LB1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB1.Location = New System.Drawing.Point(646, 339)
        Me.LB1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB1.Name = "LB1"
        Me.LB1.Size = New System.Drawing.Size(33, 15)
        Me.LB1.TabIndex = 257
        Me.LB1.Text = "LB1"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(553, 307)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(190, 19)
        Me.Label3.TabIndex = 256
        Me.Label3.Text = "ドラムのサイズと位置情報"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(553, 400)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(67, 15)
        Me.Label11.TabIndex = 255
        Me.Label11.Text = "表示位置"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(553, 368)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 15)
        Me.Label4.TabIndex = 254
        Me.Label4.Text = "大きさ"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(553, 339)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 15)
        Me.Label5.TabIndex = 253
        Me.Label5.Text = "サイズ"
        '
        'CmdUpd
        '
        Me.CmdUpd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdUpd.Location = New System.Drawing.Point(781, 450)
        Me.CmdUpd.Margin = New System.Windows.Forms.Padding(5)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(88, 25)
        Me.CmdUpd.TabIndex = 252
        Me.CmdUpd.Text = "登録(&U)"
        Me.CmdUpd.UseVisualStyleBackColor = True
        '
        'LB111
        '
        Me.LB111.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB111.Location = New System.Drawing.Point(30, 396)
        Me.LB111.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB111.Name = "LB111"
        Me.LB111.Size = New System.Drawing.Size(323, 19)
        Me.LB111.TabIndex = 261
        Me.LB111.Text = "変数チェックラベル"
        Me.LB111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LB111.Visible = False
        '
        'LB101
        '
        Me.LB101.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB101.Location = New System.Drawing.Point(13, 452)
        Me.LB101.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB101.Name = "LB101"
        Me.LB101.Size = New System.Drawing.Size(323, 19)
        Me.LB101.TabIndex = 260
        Me.LB101.Text = "LB101-画面解像度"
        Me.LB101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RC1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(881, 481)
        Me.ShapeContainer1.TabIndex = 262
        Me.ShapeContainer1.TabStop = False
        '
        'RC1
        '
        Me.RC1.Location = New System.Drawing.Point(377, 331)
        Me.RC1.Name = "RC1"
        Me.RC1.Size = New System.Drawing.Size(82, 50)
        '
        'k_tr5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(881, 481)
        Me.Controls.Add(Me.PIC1)
        Me.Controls.Add(Me.LB111)
        Me.Controls.Add(Me.LB101)
        Me.Controls.Add(Me.LB3)
        Me.Controls.Add(Me.LB2)
        Me.Controls.Add(Me.LB1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CmdUpd)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TXT1)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.BT3)
        Me.Controls.Add(Me.BT2)
        Me.Controls.Add(Me.BT1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NUM3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.NUM6)
        Me.Controls.Add(Me.NUM5)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.NUM4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "k_tr5"
        Me.Text = "ツール‐フォームサイズ・位置"
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.NUM3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PIC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TXT1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents OPC1 As System.Windows.Forms.RadioButton
    Friend WithEvents OPC2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BT3 As System.Windows.Forms.Button
    Friend WithEvents BT2 As System.Windows.Forms.Button
    Friend WithEvents BT1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NUM3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents NUM6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUM5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents NUM4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents OPD2 As System.Windows.Forms.RadioButton
    Friend WithEvents OPD1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PIC1 As System.Windows.Forms.PictureBox
    Friend WithEvents LB3 As System.Windows.Forms.Label
    Friend WithEvents LB2 As System.Windows.Forms.Label
    Friend WithEvents LB1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
    Friend WithEvents LB111 As System.Windows.Forms.Label
    Friend WithEvents LB101 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RC1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class
