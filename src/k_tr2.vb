Option Compare Text
''' <summary>
''' ツール‐シュミレーション: runs the number of draws entered through 確率ADJ and shows per kind how
''' often it came up and its reaches. KAKURITU.REC is put back afterwards, so the counts stay.
''' </summary>
Public Class k_tr2

    Private Sub k_tr2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub k_tr2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call KanriRead()
        Call DataRead()
        NUM1.Maximum = Zansuu
        NUM1.Value = Zansuu
    End Sub

    Private Sub CmdRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRun.Click
        Dim AtaCnt(15) As Long
        Dim RchCnt(15) As Long
        Dim i As Integer
        Dim FlNameK As String = My.Application.Info.DirectoryPath & "\KAKURITU.REC"
        Dim Kept() As Byte = IO.File.ReadAllBytes(FlNameK)

        Me.Cursor = Cursors.WaitCursor
        Call DataRead()
        For i = 1 To NUM1.Value
            Call 確率ADJ()
            AtaCnt(SDX) += 1
            If StpReachsyu > 0 Then RchCnt(SDX) += 1
        Next
        IO.File.WriteAllBytes(FlNameK, Kept)
        Call DataRead()
        Me.Cursor = Cursors.Default

        DGV1.Rows.Clear()
        For i = 0 To Kind - 1
            DGV1.Rows.Add(Kcnt1(i), AtaCnt(i), RchCnt(i))
        Next
    End Sub

End Class
