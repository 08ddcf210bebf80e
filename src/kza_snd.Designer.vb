<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kza_snd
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
        Me.CHK1 = New System.Windows.Forms.CheckBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ColSyu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRef = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColTry = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.CmdUpd = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CHK1
        '
        Me.CHK1.AutoSize = True
        Me.CHK1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CHK1.Location = New System.Drawing.Point(14, 14)
        Me.CHK1.Name = "CHK1"
        Me.CHK1.Size = New System.Drawing.Size(155, 19)
        Me.CHK1.TabIndex = 0
        Me.CHK1.Text = "サウンドを使用する"
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColSyu, Me.ColFile, Me.ColRef, Me.ColTry})
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Location = New System.Drawing.Point(14, 46)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(670, 200)
        Me.DGV1.TabIndex = 1
        '
        'ColSyu
        '
        Me.ColSyu.HeaderText = "種類"
        Me.ColSyu.Name = "ColSyu"
        Me.ColSyu.ReadOnly = True
        Me.ColSyu.Width = 90
        '
        'ColFile
        '
        Me.ColFile.HeaderText = "サウンドファイル"
        Me.ColFile.Name = "ColFile"
        Me.ColFile.Width = 400
        '
        'ColRef
        '
        Me.ColRef.HeaderText = ""
        Me.ColRef.Name = "ColRef"
        Me.ColRef.Text = "参照"
        Me.ColRef.UseColumnTextForButtonValue = True
        Me.ColRef.Width = 70
        '
        'ColTry
        '
        Me.ColTry.HeaderText = ""
        Me.ColTry.Name = "ColTry"
        Me.ColTry.Text = "試聴"
        Me.ColTry.UseColumnTextForButtonValue = True
        Me.ColTry.Width = 70
        '
        'CmdUpd
        '
        Me.CmdUpd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdUpd.Location = New System.Drawing.Point(596, 260)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(88, 25)
        Me.CmdUpd.TabIndex = 2
        Me.CmdUpd.Text = "登録(&S)"
        Me.CmdUpd.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "サウンドファイル|*.wav"
        '
        'kza_snd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 300)
        Me.Controls.Add(Me.CHK1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.CmdUpd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "kza_snd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定１‐サウンド"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CHK1 As System.Windows.Forms.CheckBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ColSyu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFile As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRef As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColTry As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
