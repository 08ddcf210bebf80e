Option Compare Text
''' <summary>
''' 設定２‐動作: the waits of the vertical (TR1 GInt5, TR2 GReach5, TR3 GReach6) and horizontal
''' (TR10 GInt7, TR11 GReach7, TR12 GReach8) spins and reaches in ms, the flash interval DINT9 and
''' the speed factors SPEED_H and SPEED_W. Each テスト opens the drum window in its test mode with
''' that value; 自動設定 lets the drum window measure the waits and write them into the bars.
''' </summary>
Public Class kze504_frs

    Private Sub kze504_frs_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub kze504_frs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call KanriRead()
        TR1.Value = GInt5
        TR2.Value = GReach5
        TR3.Value = GReach6
        TR10.Value = GInt7
        TR11.Value = GReach7
        TR12.Value = GReach8
        NUM9.Value = DINT9
        NUMH.Value = SPEED_H
        NUMW.Value = SPEED_W
    End Sub

    Private Sub TR_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TR1.ValueChanged, TR2.ValueChanged, TR3.ValueChanged, TR10.ValueChanged, TR11.ValueChanged, TR12.ValueChanged
        LBN1.Text = TR1.Value
        LBN2.Text = TR2.Value
        LBN3.Text = TR3.Value
        LBN10.Text = TR10.Value
        LBN11.Text = TR11.Value
        LBN12.Text = TR12.Value
    End Sub

    Private Sub CmdT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdT1.Click, CmdT2.Click, CmdT3.Click, CmdT10.Click, CmdT11.Click, CmdT12.Click, CmdT9.Click
        GamSpTst = True
        TEST_SPEED_H = NUMH.Value
        TEST_SPEED_W = NUMW.Value
        If sender Is CmdT1 Then TstGint5 = TR1.Value : FlgTst51 = True
        If sender Is CmdT2 Then TstGreach5 = TR2.Value : FlgTst52 = True
        If sender Is CmdT3 Then TstGreach6 = TR3.Value : FlgTst53 = True
        If sender Is CmdT10 Then TstGint7 = TR10.Value : FlgTst71 = True
        If sender Is CmdT11 Then TstGreach7 = TR11.Value : FlgTst72 = True
        If sender Is CmdT12 Then TstGreach8 = TR12.Value : FlgTst73 = True
        If sender Is CmdT9 Then TstGint10 = NUM9.Value : FlgTstBK = True
        KZ_M5.ShowDialog()
    End Sub

    Private Sub CmdAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAuto.Click
        RollSpeedCheck = True
        RollCall = 1
        KZ_M5.ShowDialog()
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        If MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "確認") <> MsgBoxResult.Yes Then Exit Sub
        GInt5 = TR1.Value
        GReach5 = TR2.Value
        GReach6 = TR3.Value
        GInt7 = TR10.Value
        GReach7 = TR11.Value
        GReach8 = TR12.Value
        DINT9 = NUM9.Value
        SPEED_H = NUMH.Value
        SPEED_W = NUMW.Value
        Call KanriSet()
        Me.Close()
    End Sub

End Class
