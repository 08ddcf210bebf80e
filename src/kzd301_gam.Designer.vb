<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kzd301_gam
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
        Me.LBP = New System.Windows.Forms.Label()
        Me.CmdCol1 = New System.Windows.Forms.Button()
        Me.CmdCol2 = New System.Windows.Forms.Button()
        Me.CmdFont = New System.Windows.Forms.Button()
        Me.CmdUpd = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.SuspendLayout()
        '
        'LBP
        '
        Me.LBP.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LBP.Location = New System.Drawing.Point(14, 14)
        Me.LBP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LBP.Name = "LBP"
        Me.LBP.Size = New System.Drawing.Size(490, 160)
        Me.LBP.TabIndex = 0
        Me.LBP.Text = "１等"
        '
        'CmdCol1
        '
        Me.CmdCol1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdCol1.Location = New System.Drawing.Point(14, 190)
        Me.CmdCol1.Name = "CmdCol1"
        Me.CmdCol1.Size = New System.Drawing.Size(110, 25)
        Me.CmdCol1.TabIndex = 1
        Me.CmdCol1.Text = "背景色(&B)"
        Me.CmdCol1.UseVisualStyleBackColor = True
        '
        'CmdCol2
        '
        Me.CmdCol2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdCol2.Location = New System.Drawing.Point(134, 190)
        Me.CmdCol2.Name = "CmdCol2"
        Me.CmdCol2.Size = New System.Drawing.Size(110, 25)
        Me.CmdCol2.TabIndex = 2
        Me.CmdCol2.Text = "文字色(&T)"
        Me.CmdCol2.UseVisualStyleBackColor = True
        '
        'CmdFont
        '
        Me.CmdFont.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdFont.Location = New System.Drawing.Point(254, 190)
        Me.CmdFont.Name = "CmdFont"
        Me.CmdFont.Size = New System.Drawing.Size(110, 25)
        Me.CmdFont.TabIndex = 3
        Me.CmdFont.Text = "フォント(&F)"
        Me.CmdFont.UseVisualStyleBackColor = True
        '
        'CmdUpd
        '
        Me.CmdUpd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdUpd.Location = New System.Drawing.Point(416, 260)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(88, 25)
        Me.CmdUpd.TabIndex = 4
        Me.CmdUpd.Text = "登録(&S)"
        Me.CmdUpd.UseVisualStyleBackColor = True
        '
        'ColorDialog1
        '
        '
        'FontDialog1
        '
        '
        'kzd301_gam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 300)
        Me.Controls.Add(Me.LBP)
        Me.Controls.Add(Me.CmdCol1)
        Me.Controls.Add(Me.CmdCol2)
        Me.Controls.Add(Me.CmdFont)
        Me.Controls.Add(Me.CmdUpd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "kzd301_gam"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定２‐背景T"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LBP As System.Windows.Forms.Label
    Friend WithEvents CmdCol1 As System.Windows.Forms.Button
    Friend WithEvents CmdCol2 As System.Windows.Forms.Button
    Friend WithEvents CmdFont As System.Windows.Forms.Button
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
End Class
