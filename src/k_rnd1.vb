Option Compare Text
''' <summary>
''' 設定１‐本数/確率: the ticket count KAK1 of each kind with its chance, and the fixed chances KAK4
''' (in percent here) used while Kakhen1 is set. Saving starts the counts anew (CL_KEISAN_SOK).
''' </summary>
Public Class k_rnd1

    Private Sub k_rnd1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub k_rnd1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Call KanriRead()
        Call DataRead()
        CHK1.Checked = (Kakhen1 <> 0)
        For i = 0 To Kind - 1
            DGV1.Rows.Add(i + 1, Kcnt1(i), KAK1(i), KAK2(i), Format(KAK3(i) * 100, "0.00"), Format(KAK4(i) * 100, "0.00"))
        Next
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        Dim i As Integer
        If MsgBox("設定を登録しますか？" & vbCrLf & "当選数は0に戻ります。", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "確認") <> MsgBoxResult.Yes Then Exit Sub
        Kakhen1 = IIf(CHK1.Checked, 1, 0)
        For i = 0 To Kind - 1
            KAK1(i) = Val(DGV1.Rows(i).Cells(2).Value & "")
            KAK4(i) = Val(DGV1.Rows(i).Cells(5).Value & "") / 100
        Next
        Call CL_KEISAN_SOK()
        Call DataSet()
        Me.Close()
    End Sub

End Class
