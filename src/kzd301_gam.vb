Option Compare Text
''' <summary>
''' 設定２‐背景T: the drum window's background colour C7_Win1 and the result text's colour C7_Win2,
''' font C7_Win_Name and C7_Win_Bold, shown on the preview LBP.
''' </summary>
Public Class kzd301_gam

    Private Sub kzd301_gam_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub kzd301_gam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call KanriRead()
        ' C7_Win1 and C7_Win2 hold Win32 colour integers in BGR order, so red is stored as 255.
        ' FromWin32 turns them back into Color, and ToWin32 drops alpha, so the stored colours are
        ' always opaque.
        LBP.BackColor = ColorTranslator.FromWin32(C7_Win1)
        LBP.ForeColor = ColorTranslator.FromWin32(C7_Win2)
        ' The preview is always 48 points. Only the family and bold come from the settings, and
        ' the name of kind 1 is used as sample text.
        LBP.Font = New Font(C7_Win_Name, 48, If(C7_Win_Bold, FontStyle.Bold, FontStyle.Regular))
        LBP.Text = Kcnt1(0)
    End Sub

    Private Sub CmdCol1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCol1.Click
        ColorDialog1.Color = LBP.BackColor
        ' Only the preview changes here; the colour is stored only by CmdUpd.
        If ColorDialog1.ShowDialog() = DialogResult.OK Then LBP.BackColor = ColorDialog1.Color
    End Sub

    Private Sub CmdCol2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCol2.Click
        ColorDialog1.Color = LBP.ForeColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then LBP.ForeColor = ColorDialog1.Color
    End Sub

    Private Sub CmdFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFont.Click
        FontDialog1.Font = LBP.Font
        If FontDialog1.ShowDialog() = DialogResult.OK Then
            ' Only the family and bold are taken from the dialog. Size, italic and underline are
            ' dropped, since nothing but C7_Win_Name and C7_Win_Bold is saved.
            LBP.Font = New Font(FontDialog1.Font.FontFamily, 48, If(FontDialog1.Font.Bold, FontStyle.Bold, FontStyle.Regular))
        End If
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        If MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "確認") <> MsgBoxResult.Yes Then Exit Sub
        C7_Win1 = ColorTranslator.ToWin32(LBP.BackColor)
        C7_Win2 = ColorTranslator.ToWin32(LBP.ForeColor)
        ' Font.Name gives the family name, which is what the New Font call in the Load handler
        ' needs.
        C7_Win_Name = LBP.Font.Name
        C7_Win_Bold = LBP.Font.Bold
        Call KanriSet()
        Me.Close()
    End Sub

End Class
