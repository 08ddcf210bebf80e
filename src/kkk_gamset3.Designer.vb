<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kkk_gamset3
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
        Me.ColFile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRef = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.CmdUpd = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CHK1
        '
        Me.CHK1.AutoSize = True
        Me.CHK1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CHK1.Location = New System.Drawing.Point(14, 12)
        Me.CHK1.Name = "CHK1"
        Me.CHK1.Size = New System.Drawing.Size(185, 19)
        Me.CHK1.TabIndex = 0
        Me.CHK1.Text = "当たりを画像で表示する"
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColNo, Me.ColName, Me.ColFile, Me.ColRef})
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Location = New System.Drawing.Point(14, 40)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(610, 336)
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
        Me.ColName.Width = 120
        '
        'ColFile
        '
        Me.ColFile.HeaderText = "当たり画像"
        Me.ColFile.Name = "ColFile"
        Me.ColFile.Width = 360
        '
        'ColRef
        '
        Me.ColRef.HeaderText = ""
        Me.ColRef.Name = "ColRef"
        Me.ColRef.Text = "参照"
        Me.ColRef.UseColumnTextForButtonValue = True
        Me.ColRef.Width = 70
        '
        'CmdUpd
        '
        Me.CmdUpd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdUpd.Location = New System.Drawing.Point(536, 390)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(88, 25)
        Me.CmdUpd.TabIndex = 2
        Me.CmdUpd.Text = "登録(&S)"
        Me.CmdUpd.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "画像ファイル|*.bmp;*.jpg;*.png;*.gif"
        '
        'kkk_gamset3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 430)
        Me.Controls.Add(Me.CHK1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.CmdUpd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "kkk_gamset3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定２‐背景G"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CHK1 As System.Windows.Forms.CheckBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ColNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFile As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRef As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
