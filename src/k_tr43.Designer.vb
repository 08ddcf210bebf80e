<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class k_tr43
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
        Me.LB4 = New System.Windows.Forms.Label()
        Me.LB3 = New System.Windows.Forms.Label()
        Me.LB2 = New System.Windows.Forms.Label()
        Me.LB1 = New System.Windows.Forms.Label()
        Me.PIC1 = New System.Windows.Forms.PictureBox()
        CType(Me.PIC1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LB4
        '
        Me.LB4.AutoSize = True
        Me.LB4.Location = New System.Drawing.Point(435, 65)
        Me.LB4.Name = "LB4"
        Me.LB4.Size = New System.Drawing.Size(25, 12)
        Me.LB4.TabIndex = 10
        Me.LB4.Text = "LB4"
        Me.LB4.Visible = False
        '
        'LB3
        '
        Me.LB3.AutoSize = True
        Me.LB3.Location = New System.Drawing.Point(435, 44)
        Me.LB3.Name = "LB3"
        Me.LB3.Size = New System.Drawing.Size(25, 12)
        Me.LB3.TabIndex = 9
        Me.LB3.Text = "LB3"
        Me.LB3.Visible = False
        '
        'LB2
        '
        Me.LB2.AutoSize = True
        Me.LB2.Location = New System.Drawing.Point(335, 53)
        Me.LB2.Name = "LB2"
        Me.LB2.Size = New System.Drawing.Size(25, 12)
        Me.LB2.TabIndex = 8
        Me.LB2.Text = "LB2"
        Me.LB2.Visible = False
        '
        'LB1
        '
        Me.LB1.AutoSize = True
        Me.LB1.Location = New System.Drawing.Point(335, 30)
        Me.LB1.Name = "LB1"
        Me.LB1.Size = New System.Drawing.Size(25, 12)
        Me.LB1.TabIndex = 7
        Me.LB1.Text = "LB1"
        Me.LB1.Visible = False
        '
        'PIC1
        '
        Me.PIC1.BackColor = System.Drawing.SystemColors.Control
        Me.PIC1.Location = New System.Drawing.Point(73, 107)
        Me.PIC1.Name = "PIC1"
        Me.PIC1.Size = New System.Drawing.Size(501, 335)
        Me.PIC1.TabIndex = 6
        Me.PIC1.TabStop = False
        '
        'k_tr43
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 579)
        Me.Controls.Add(Me.LB4)
        Me.Controls.Add(Me.LB3)
        Me.Controls.Add(Me.LB2)
        Me.Controls.Add(Me.LB1)
        Me.Controls.Add(Me.PIC1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "k_tr43"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PIC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LB4 As System.Windows.Forms.Label
    Friend WithEvents LB3 As System.Windows.Forms.Label
    Friend WithEvents LB2 As System.Windows.Forms.Label
    Friend WithEvents LB1 As System.Windows.Forms.Label
    Friend WithEvents PIC1 As System.Windows.Forms.PictureBox
End Class
