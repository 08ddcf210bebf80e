Option Compare Text
''' <summary>
''' 設定１‐種類/表現: the number of kinds and per kind its name Kcnt1, sound Kcnt2 (0 大当たり,
''' 1 当たり, 2 はずれ), flash Kcnt3 and reach Kcnt4. A changed Kind clears Gamupd5, so that the
''' drum pictures are made again before プレイ.
''' </summary>
Public Class kza_data

    Private Sub kza_data_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub kza_data_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Call KanriRead()
        NUM1.Value = Kind
        For i = 0 To 15
            DGV1.Rows.Add(i + 1, Kcnt1(i), ColSnd.Items(Kcnt2(i)), Kcnt3(i), Kcnt4(i))
        Next
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        Dim i As Integer
        If MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "確認") <> MsgBoxResult.Yes Then Exit Sub
        If Kind <> NUM1.Value Then
            Kind = NUM1.Value
            Gamupd5 = False
            ' The totals and shares follow the kinds that are left.
            Call DataRead()
            Call CL_KEISAN()
            Call DataSet()
        End If
        For i = 0 To 15
            With DGV1.Rows(i)
                Kcnt1(i) = .Cells(1).Value & ""
                Kcnt2(i) = ColSnd.Items.IndexOf(.Cells(2).Value)
                Kcnt3(i) = .Cells(3).Value
                Kcnt4(i) = .Cells(4).Value
            End With
        Next
        Call KanriSet()
        Me.Close()
    End Sub

End Class
