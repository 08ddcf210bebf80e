<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kz_ver
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(kz_ver))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TXT1 = New System.Windows.Forms.TextBox()
        Me.VerOK = New System.Windows.Forms.Button()
        Me.PIC1 = New System.Windows.Forms.PictureBox()
        Me.TXT2 = New System.Windows.Forms.TextBox()
        CType(Me.PIC1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(87, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(178, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "デモと抽選ができるソフトウェア"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(86, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 24)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "くじらだ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(196, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Version 7.08"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(372, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Last Update 2023.8.24"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(260, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Copyright(C)  1997-2023   Sample Vendor.Ltd"
        '
        'TXT1
        '
        Me.TXT1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT1.Location = New System.Drawing.Point(12, 99)
        Me.TXT1.Multiline = True
        Me.TXT1.Name = "TXT1"
        Me.TXT1.Size = New System.Drawing.Size(510, 127)
        Me.TXT1.TabIndex = 6
        Me.TXT1.TabStop = False
        '
        'VerOK
        '
        Me.VerOK.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.VerOK.Location = New System.Drawing.Point(434, 453)
        Me.VerOK.Name = "VerOK"
        Me.VerOK.Size = New System.Drawing.Size(88, 25)
        Me.VerOK.TabIndex = 0
        Me.VerOK.Text = "OK(&C)"
        Me.VerOK.UseVisualStyleBackColor = True
        '
        'PIC1
        '
        Me.PIC1.BackgroundImage = CType(resources.GetObject("PIC1.BackgroundImage"), System.Drawing.Image)
        Me.PIC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC1.ErrorImage = CType(resources.GetObject("PIC1.ErrorImage"), System.Drawing.Image)
        Me.PIC1.InitialImage = CType(resources.GetObject("PIC1.InitialImage"), System.Drawing.Image)
        Me.PIC1.Location = New System.Drawing.Point(17, 12)
        Me.PIC1.Name = "PIC1"
        Me.PIC1.Size = New System.Drawing.Size(49, 49)
        Me.PIC1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PIC1.TabIndex = 7
        Me.PIC1.TabStop = False
        Me.PIC1.UseWaitCursor = True
        '
        'TXT2
        '
        Me.TXT2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT2.Location = New System.Drawing.Point(12, 243)
        Me.TXT2.Multiline = True
        Me.TXT2.Name = "TXT2"
        Me.TXT2.Size = New System.Drawing.Size(510, 195)
        Me.TXT2.TabIndex = 8
        Me.TXT2.TabStop = False
        '
        'kz_ver
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 486)
        Me.Controls.Add(Me.TXT2)
        Me.Controls.Add(Me.VerOK)
        Me.Controls.Add(Me.PIC1)
        Me.Controls.Add(Me.TXT1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "kz_ver"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "バージョン表示"
        CType(Me.PIC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TXT1 As System.Windows.Forms.TextBox
    Friend WithEvents VerOK As System.Windows.Forms.Button
    Friend WithEvents PIC1 As System.Windows.Forms.PictureBox
    Friend WithEvents TXT2 As System.Windows.Forms.TextBox
End Class
