<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class k_id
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
        Me.CmdUpd = New System.Windows.Forms.Button()
        Me.TXT5 = New System.Windows.Forms.TextBox()
        Me.TXT3 = New System.Windows.Forms.TextBox()
        Me.TXT1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LB6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CmdUpd
        '
        Me.CmdUpd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdUpd.Location = New System.Drawing.Point(232, 264)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(88, 27)
        Me.CmdUpd.TabIndex = 40
        Me.CmdUpd.Text = "登録(&U)"
        Me.CmdUpd.UseVisualStyleBackColor = True
        '
        'TXT5
        '
        Me.TXT5.BackColor = System.Drawing.SystemColors.Window
        Me.TXT5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT5.Location = New System.Drawing.Point(16, 121)
        Me.TXT5.Multiline = True
        Me.TXT5.Name = "TXT5"
        Me.TXT5.ReadOnly = True
        Me.TXT5.Size = New System.Drawing.Size(304, 57)
        Me.TXT5.TabIndex = 45
        Me.TXT5.TabStop = False
        '
        'TXT3
        '
        Me.TXT3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT3.Location = New System.Drawing.Point(110, 81)
        Me.TXT3.Name = "TXT3"
        Me.TXT3.Size = New System.Drawing.Size(210, 22)
        Me.TXT3.TabIndex = 0
        '
        'TXT1
        '
        Me.TXT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TXT1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT1.Location = New System.Drawing.Point(110, 43)
        Me.TXT1.Name = "TXT1"
        Me.TXT1.ReadOnly = True
        Me.TXT1.Size = New System.Drawing.Size(210, 22)
        Me.TXT1.TabIndex = 44
        Me.TXT1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 15)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "ユーザーＩＤ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 15)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "識別コード"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(314, 15)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "識別コードに対応したユーザーＩＤを登録してください。"
        '
        'LB6
        '
        Me.LB6.AutoSize = True
        Me.LB6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LB6.Location = New System.Drawing.Point(13, 225)
        Me.LB6.Name = "LB6"
        Me.LB6.Size = New System.Drawing.Size(254, 13)
        Me.LB6.TabIndex = 51
        Me.LB6.Text = "https://www.vendor.example/xxxxx/xxxxxx.html"
        Me.LB6.UseMnemonic = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 200)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 15)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "サブマニュアル"
        '
        'k_id
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 300)
        Me.Controls.Add(Me.LB6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CmdUpd)
        Me.Controls.Add(Me.TXT5)
        Me.Controls.Add(Me.TXT3)
        Me.Controls.Add(Me.TXT1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "k_id"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ユーザーID（くじらだ）"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
    Friend WithEvents TXT5 As System.Windows.Forms.TextBox
    Friend WithEvents TXT3 As System.Windows.Forms.TextBox
    Friend WithEvents TXT1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LB6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
