<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class k_rnd1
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
        Me.ColNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColHon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColKak = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFix = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CmdUpd = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CHK1
        '
        Me.CHK1.AutoSize = True
        Me.CHK1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CHK1.Location = New System.Drawing.Point(14, 14)
        Me.CHK1.Name = "CHK1"
        Me.CHK1.Size = New System.Drawing.Size(260, 19)
        Me.CHK1.TabIndex = 0
        Me.CHK1.Text = "確率を固定する（固定確率を使用）"
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColNo, Me.ColName, Me.ColHon, Me.ColAta, Me.ColKak, Me.ColFix})
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Location = New System.Drawing.Point(14, 46)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(570, 370)
        Me.DGV1.TabIndex = 1
        '
        'ColNo
        '
        Me.ColNo.HeaderText = "№"
        Me.ColNo.Name = "ColNo"
        Me.ColNo.ReadOnly = True
        Me.ColNo.Width = 40
        '
        'ColName
        '
        Me.ColName.HeaderText = "名称"
        Me.ColName.Name = "ColName"
        Me.ColName.ReadOnly = True
        Me.ColName.Width = 150
        '
        'ColHon
        '
        Me.ColHon.HeaderText = "本数"
        Me.ColHon.Name = "ColHon"
        Me.ColHon.Width = 90
        '
        'ColAta
        '
        Me.ColAta.HeaderText = "当選数"
        Me.ColAta.Name = "ColAta"
        Me.ColAta.ReadOnly = True
        Me.ColAta.Width = 90
        '
        'ColKak
        '
        Me.ColKak.HeaderText = "確率(%)"
        Me.ColKak.Name = "ColKak"
        Me.ColKak.ReadOnly = True
        Me.ColKak.Width = 90
        '
        'ColFix
        '
        Me.ColFix.HeaderText = "固定確率(%)"
        Me.ColFix.Name = "ColFix"
        Me.ColFix.Width = 100
        '
        'CmdUpd
        '
        Me.CmdUpd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdUpd.Location = New System.Drawing.Point(496, 430)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(88, 25)
        Me.CmdUpd.TabIndex = 2
        Me.CmdUpd.Text = "登録(&S)"
        Me.CmdUpd.UseVisualStyleBackColor = True
        '
        'k_rnd1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 470)
        Me.Controls.Add(Me.CHK1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.CmdUpd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "k_rnd1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定１‐本数/確率"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CHK1 As System.Windows.Forms.CheckBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ColNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColHon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColKak As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFix As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
End Class
