<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class k_tr1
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
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ColNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSyu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTim = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CmdClr = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColNo, Me.ColSyu, Me.ColRch, Me.ColDay, Me.ColTim, Me.ColName})
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Location = New System.Drawing.Point(14, 14)
        Me.DGV1.ReadOnly = True
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(610, 360)
        Me.DGV1.TabIndex = 0
        '
        'ColNo
        '
        Me.ColNo.HeaderText = "№"
        Me.ColNo.Name = "ColNo"
        Me.ColNo.Width = 70
        '
        'ColSyu
        '
        Me.ColSyu.HeaderText = "種類"
        Me.ColSyu.Name = "ColSyu"
        Me.ColSyu.Width = 60
        '
        'ColRch
        '
        Me.ColRch.HeaderText = "リーチ"
        Me.ColRch.Name = "ColRch"
        Me.ColRch.Width = 60
        '
        'ColDay
        '
        Me.ColDay.HeaderText = "日付"
        Me.ColDay.Name = "ColDay"
        Me.ColDay.Width = 100
        '
        'ColTim
        '
        Me.ColTim.HeaderText = "時刻"
        Me.ColTim.Name = "ColTim"
        Me.ColTim.Width = 100
        '
        'ColName
        '
        Me.ColName.HeaderText = "名称"
        Me.ColName.Name = "ColName"
        Me.ColName.Width = 190
        '
        'CmdClr
        '
        Me.CmdClr.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdClr.Location = New System.Drawing.Point(536, 390)
        Me.CmdClr.Name = "CmdClr"
        Me.CmdClr.Size = New System.Drawing.Size(88, 25)
        Me.CmdClr.TabIndex = 1
        Me.CmdClr.Text = "クリア(&D)"
        Me.CmdClr.UseVisualStyleBackColor = True
        '
        'k_tr1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 430)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.CmdClr)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "k_tr1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ツール‐抽選ログ"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ColNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSyu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTim As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmdClr As System.Windows.Forms.Button
End Class
