<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kze504_frs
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
        Me.TR1 = New System.Windows.Forms.TrackBar()
        Me.LBN1 = New System.Windows.Forms.Label()
        Me.CmdT1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TR2 = New System.Windows.Forms.TrackBar()
        Me.LBN2 = New System.Windows.Forms.Label()
        Me.CmdT2 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TR3 = New System.Windows.Forms.TrackBar()
        Me.LBN3 = New System.Windows.Forms.Label()
        Me.CmdT3 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TR10 = New System.Windows.Forms.TrackBar()
        Me.LBN10 = New System.Windows.Forms.Label()
        Me.CmdT10 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TR11 = New System.Windows.Forms.TrackBar()
        Me.LBN11 = New System.Windows.Forms.Label()
        Me.CmdT11 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TR12 = New System.Windows.Forms.TrackBar()
        Me.LBN12 = New System.Windows.Forms.Label()
        Me.CmdT12 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NUM9 = New System.Windows.Forms.NumericUpDown()
        Me.CmdT9 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NUMH = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NUMW = New System.Windows.Forms.NumericUpDown()
        Me.CmdAuto = New System.Windows.Forms.Button()
        Me.CmdUpd = New System.Windows.Forms.Button()
        CType(Me.TR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TR2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TR3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TR10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TR11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TR12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUM9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUMH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUMW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "縦回転の待ち(ms)"
        '
        'TR1
        '
        Me.TR1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TR1.Location = New System.Drawing.Point(220, 14)
        Me.TR1.Maximum = 100
        Me.TR1.TickFrequency = 10
        Me.TR1.Name = "TR1"
        Me.TR1.Size = New System.Drawing.Size(260, 45)
        Me.TR1.TabIndex = 1
        '
        'LBN1
        '
        Me.LBN1.AutoSize = True
        Me.LBN1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LBN1.Location = New System.Drawing.Point(490, 18)
        Me.LBN1.Name = "LBN1"
        Me.LBN1.Size = New System.Drawing.Size(30, 15)
        Me.LBN1.TabIndex = 2
        Me.LBN1.Text = "0"
        '
        'CmdT1
        '
        Me.CmdT1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdT1.Location = New System.Drawing.Point(540, 14)
        Me.CmdT1.Name = "CmdT1"
        Me.CmdT1.Size = New System.Drawing.Size(80, 25)
        Me.CmdT1.TabIndex = 3
        Me.CmdT1.Text = "テスト"
        Me.CmdT1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(165, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "縦リーチの待ち(ms)"
        '
        'TR2
        '
        Me.TR2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TR2.Location = New System.Drawing.Point(220, 62)
        Me.TR2.Maximum = 100
        Me.TR2.TickFrequency = 10
        Me.TR2.Name = "TR2"
        Me.TR2.Size = New System.Drawing.Size(260, 45)
        Me.TR2.TabIndex = 5
        '
        'LBN2
        '
        Me.LBN2.AutoSize = True
        Me.LBN2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LBN2.Location = New System.Drawing.Point(490, 66)
        Me.LBN2.Name = "LBN2"
        Me.LBN2.Size = New System.Drawing.Size(30, 15)
        Me.LBN2.TabIndex = 6
        Me.LBN2.Text = "0"
        '
        'CmdT2
        '
        Me.CmdT2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdT2.Location = New System.Drawing.Point(540, 62)
        Me.CmdT2.Name = "CmdT2"
        Me.CmdT2.Size = New System.Drawing.Size(80, 25)
        Me.CmdT2.TabIndex = 7
        Me.CmdT2.Text = "テスト"
        Me.CmdT2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(195, 15)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "縦リーチ移動の待ち(ms)"
        '
        'TR3
        '
        Me.TR3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TR3.Location = New System.Drawing.Point(220, 110)
        Me.TR3.Maximum = 100
        Me.TR3.TickFrequency = 10
        Me.TR3.Name = "TR3"
        Me.TR3.Size = New System.Drawing.Size(260, 45)
        Me.TR3.TabIndex = 9
        '
        'LBN3
        '
        Me.LBN3.AutoSize = True
        Me.LBN3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LBN3.Location = New System.Drawing.Point(490, 114)
        Me.LBN3.Name = "LBN3"
        Me.LBN3.Size = New System.Drawing.Size(30, 15)
        Me.LBN3.TabIndex = 10
        Me.LBN3.Text = "0"
        '
        'CmdT3
        '
        Me.CmdT3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdT3.Location = New System.Drawing.Point(540, 110)
        Me.CmdT3.Name = "CmdT3"
        Me.CmdT3.Size = New System.Drawing.Size(80, 25)
        Me.CmdT3.TabIndex = 11
        Me.CmdT3.Text = "テスト"
        Me.CmdT3.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 162)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 15)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "横回転の待ち(ms)"
        '
        'TR10
        '
        Me.TR10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TR10.Location = New System.Drawing.Point(220, 158)
        Me.TR10.Maximum = 100
        Me.TR10.TickFrequency = 10
        Me.TR10.Name = "TR10"
        Me.TR10.Size = New System.Drawing.Size(260, 45)
        Me.TR10.TabIndex = 13
        '
        'LBN10
        '
        Me.LBN10.AutoSize = True
        Me.LBN10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LBN10.Location = New System.Drawing.Point(490, 162)
        Me.LBN10.Name = "LBN10"
        Me.LBN10.Size = New System.Drawing.Size(30, 15)
        Me.LBN10.TabIndex = 14
        Me.LBN10.Text = "0"
        '
        'CmdT10
        '
        Me.CmdT10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdT10.Location = New System.Drawing.Point(540, 158)
        Me.CmdT10.Name = "CmdT10"
        Me.CmdT10.Size = New System.Drawing.Size(80, 25)
        Me.CmdT10.TabIndex = 15
        Me.CmdT10.Text = "テスト"
        Me.CmdT10.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(14, 210)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(165, 15)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "横リーチの待ち(ms)"
        '
        'TR11
        '
        Me.TR11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TR11.Location = New System.Drawing.Point(220, 206)
        Me.TR11.Maximum = 100
        Me.TR11.TickFrequency = 10
        Me.TR11.Name = "TR11"
        Me.TR11.Size = New System.Drawing.Size(260, 45)
        Me.TR11.TabIndex = 17
        '
        'LBN11
        '
        Me.LBN11.AutoSize = True
        Me.LBN11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LBN11.Location = New System.Drawing.Point(490, 210)
        Me.LBN11.Name = "LBN11"
        Me.LBN11.Size = New System.Drawing.Size(30, 15)
        Me.LBN11.TabIndex = 18
        Me.LBN11.Text = "0"
        '
        'CmdT11
        '
        Me.CmdT11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdT11.Location = New System.Drawing.Point(540, 206)
        Me.CmdT11.Name = "CmdT11"
        Me.CmdT11.Size = New System.Drawing.Size(80, 25)
        Me.CmdT11.TabIndex = 19
        Me.CmdT11.Text = "テスト"
        Me.CmdT11.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(14, 258)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(195, 15)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "横リーチ移動の待ち(ms)"
        '
        'TR12
        '
        Me.TR12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TR12.Location = New System.Drawing.Point(220, 254)
        Me.TR12.Maximum = 100
        Me.TR12.TickFrequency = 10
        Me.TR12.Name = "TR12"
        Me.TR12.Size = New System.Drawing.Size(260, 45)
        Me.TR12.TabIndex = 21
        '
        'LBN12
        '
        Me.LBN12.AutoSize = True
        Me.LBN12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LBN12.Location = New System.Drawing.Point(490, 258)
        Me.LBN12.Name = "LBN12"
        Me.LBN12.Size = New System.Drawing.Size(30, 15)
        Me.LBN12.TabIndex = 22
        Me.LBN12.Text = "0"
        '
        'CmdT12
        '
        Me.CmdT12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdT12.Location = New System.Drawing.Point(540, 254)
        Me.CmdT12.Name = "CmdT12"
        Me.CmdT12.Size = New System.Drawing.Size(80, 25)
        Me.CmdT12.TabIndex = 23
        Me.CmdT12.Text = "テスト"
        Me.CmdT12.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(14, 306)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(195, 15)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "フラッシュ間隔(10ms)"
        '
        'NUM9
        '
        Me.NUM9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUM9.Location = New System.Drawing.Point(220, 302)
        Me.NUM9.Maximum = 100
        Me.NUM9.Minimum = 1
        Me.NUM9.Name = "NUM9"
        Me.NUM9.Size = New System.Drawing.Size(70, 22)
        Me.NUM9.TabIndex = 25
        '
        'CmdT9
        '
        Me.CmdT9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdT9.Location = New System.Drawing.Point(540, 302)
        Me.CmdT9.Name = "CmdT9"
        Me.CmdT9.Size = New System.Drawing.Size(80, 25)
        Me.CmdT9.TabIndex = 26
        Me.CmdT9.Text = "テスト"
        Me.CmdT9.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(14, 342)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 15)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "縦スピード倍率"
        '
        'NUMH
        '
        Me.NUMH.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUMH.Location = New System.Drawing.Point(220, 338)
        Me.NUMH.Maximum = 10
        Me.NUMH.Minimum = 1
        Me.NUMH.Name = "NUMH"
        Me.NUMH.Size = New System.Drawing.Size(70, 22)
        Me.NUMH.TabIndex = 28
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(310, 342)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 15)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "横スピード倍率"
        '
        'NUMW
        '
        Me.NUMW.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUMW.Location = New System.Drawing.Point(440, 338)
        Me.NUMW.Maximum = 10
        Me.NUMW.Minimum = 1
        Me.NUMW.Name = "NUMW"
        Me.NUMW.Size = New System.Drawing.Size(70, 22)
        Me.NUMW.TabIndex = 30
        '
        'CmdAuto
        '
        Me.CmdAuto.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdAuto.Location = New System.Drawing.Point(14, 378)
        Me.CmdAuto.Name = "CmdAuto"
        Me.CmdAuto.Size = New System.Drawing.Size(110, 25)
        Me.CmdAuto.TabIndex = 31
        Me.CmdAuto.Text = "自動設定(&A)"
        Me.CmdAuto.UseVisualStyleBackColor = True
        '
        'CmdUpd
        '
        Me.CmdUpd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdUpd.Location = New System.Drawing.Point(532, 378)
        Me.CmdUpd.Name = "CmdUpd"
        Me.CmdUpd.Size = New System.Drawing.Size(88, 25)
        Me.CmdUpd.TabIndex = 32
        Me.CmdUpd.Text = "登録(&S)"
        Me.CmdUpd.UseVisualStyleBackColor = True
        '
        'kze504_frs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 418)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TR1)
        Me.Controls.Add(Me.LBN1)
        Me.Controls.Add(Me.CmdT1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TR2)
        Me.Controls.Add(Me.LBN2)
        Me.Controls.Add(Me.CmdT2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TR3)
        Me.Controls.Add(Me.LBN3)
        Me.Controls.Add(Me.CmdT3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TR10)
        Me.Controls.Add(Me.LBN10)
        Me.Controls.Add(Me.CmdT10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TR11)
        Me.Controls.Add(Me.LBN11)
        Me.Controls.Add(Me.CmdT11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TR12)
        Me.Controls.Add(Me.LBN12)
        Me.Controls.Add(Me.CmdT12)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.NUM9)
        Me.Controls.Add(Me.CmdT9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.NUMH)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.NUMW)
        Me.Controls.Add(Me.CmdAuto)
        Me.Controls.Add(Me.CmdUpd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "kze504_frs"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定２‐動作"
        CType(Me.TR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TR2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TR3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TR10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TR11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TR12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUM9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUMH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUMW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TR1 As System.Windows.Forms.TrackBar
    Friend WithEvents LBN1 As System.Windows.Forms.Label
    Friend WithEvents CmdT1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TR2 As System.Windows.Forms.TrackBar
    Friend WithEvents LBN2 As System.Windows.Forms.Label
    Friend WithEvents CmdT2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TR3 As System.Windows.Forms.TrackBar
    Friend WithEvents LBN3 As System.Windows.Forms.Label
    Friend WithEvents CmdT3 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TR10 As System.Windows.Forms.TrackBar
    Friend WithEvents LBN10 As System.Windows.Forms.Label
    Friend WithEvents CmdT10 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TR11 As System.Windows.Forms.TrackBar
    Friend WithEvents LBN11 As System.Windows.Forms.Label
    Friend WithEvents CmdT11 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TR12 As System.Windows.Forms.TrackBar
    Friend WithEvents LBN12 As System.Windows.Forms.Label
    Friend WithEvents CmdT12 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NUM9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CmdT9 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NUMH As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NUMW As System.Windows.Forms.NumericUpDown
    Friend WithEvents CmdAuto As System.Windows.Forms.Button
    Friend WithEvents CmdUpd As System.Windows.Forms.Button
End Class
