Option Compare Text
''' <summary>
''' 設定１‐基本動作: the times of the drum window (StpTime, RehTime, FrhTime, FrzTime, seconds), its
''' direction DousaMode (1-9), the start cell DispStartNo (99 random), KeyStpUse, MSRight and LogUse.
''' </summary>
Public Class kza_kan

    Private Sub kza_kan_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub kza_kan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Call KanriRead()
        NUM1.Value = StpTime
        NUM2.Value = RehTime
        NUM3.Value = FrhTime
        NUM4.Value = FrzTime
        ' DousaMode runs from 1 to 9 while the list index starts at 0, hence the offset of one;
        ' CmdUpd adds it back.
        CMB1.SelectedIndex = DousaMode - 1
        ' Putting ランダム at index 0 makes index i stand for kind i (counted from 1), so the index
        ' and DispStartNo are the same number.
        CMB2.Items.Add("ランダム")
        For i = 1 To Kind
            CMB2.Items.Add(i & ":" & Kcnt1(i - 1))
        Next
        ' A DispStartNo outside 1..Kind shows as ランダム. That covers 99, and also 6 once Kind has
        ' been reduced to 5; saving the form then stores it as 99.
        If DispStartNo >= 1 And DispStartNo <= Kind Then CMB2.SelectedIndex = DispStartNo Else CMB2.SelectedIndex = 0
        CHK1.Checked = KeyStpUse
        CHK2.Checked = MSRight
        CHK3.Checked = LogUse
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        If MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "確認") <> MsgBoxResult.Yes Then Exit Sub
        StpTime = NUM1.Value
        RehTime = NUM2.Value
        FrhTime = NUM3.Value
        FrzTime = NUM4.Value
        DousaMode = CMB1.SelectedIndex + 1
        ' ランダム is stored as 99; any other index is the kind number itself.
        DispStartNo = IIf(CMB2.SelectedIndex = 0, 99, CMB2.SelectedIndex)
        KeyStpUse = CHK1.Checked
        MSRight = CHK2.Checked
        LogUse = CHK3.Checked
        Call KanriSet()
        Me.Close()
    End Sub

End Class
