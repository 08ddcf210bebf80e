<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kza_data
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
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ColNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSnd = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColFrs = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColRch = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CmdUpd = New System.Windows.Forms.Button()
        CType(Me.NUM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "種類数"
        '
        'NUM1
        '
        Me.NUM1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUM1.Location = New System.Drawing.Point(100, 14)
        Me.NUM1.Maximum = 16
        Me.NUM1.Minimum = 1
        Me.NUM1.Name = "NUM1"
        Me.NUM1.Size = New System.Drawing.Size(70, 22)
        Me.NUM1.TabIndex = 1
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColNo, Me.ColName, Me.ColSnd, Me.ColFrs, Me.ColRch})
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Location = New System.Drawing.Point(14, 46)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(530, 370)
        Me.DGV1.TabIndex = 2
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
        Me.ColName.Width = 180
        '
        'ColSnd
        '
        Me.ColSnd.HeaderText = "サウンド"
        Me.ColSnd.Items.AddRange(New Object() {"大当たり", "当たり", "はずれ"})
        Me.ColSnd.Name = "ColSnd"
        Me.ColSnd.Width = 110
        '
        'ColFrs
        '
        Me.ColFrs.HeaderText = "フラッシュ"
        Me.ColFrs.Name = "ColFrs"
        Me.ColFrs.Width = 90
        '
        'ColRch
        '
        Me.ColRch.HeaderText = "リーチ"
        Me.ColRch.Name = "ColRch"
        Me.ColRch.Width = 90
        '
        'CmdUpd
        '
        Me.CmdUpd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdUpd.Location = New System.Drawing.Point(456, 430)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(88, 25)
        Me.CmdUpd.TabIndex = 3
        Me.CmdUpd.Text = "登録(&S)"
        Me.CmdUpd.UseVisualStyleBackColor = True
        '
        'kza_data
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 470)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NUM1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.CmdUpd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "kza_data"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定１‐種類/表現"
        CType(Me.NUM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NUM1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ColNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSnd As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColFrs As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColRch As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
End Class
