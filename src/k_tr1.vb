' Shows and clears the draw log. Loading reads the fixed-length RTDATA records of LogFlName, in
' file order, into grid rows. The clear button, once confirmed, empties the log through LogClr and
' then empties the grid.
Option Compare Text
''' <summary>
''' ツール‐抽選ログ: the RTDATA records of the draw log LogFlName, and clearing it (LogClr).
''' </summary>
Public Class k_tr1

    Private Sub k_tr1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub k_tr1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim RT As RTDATA
        Dim i As Long
        Dim fn As Integer = FreeFile()
        On Error GoTo ERRJP
        FileOpen(fn, LogFlName, OpenMode.Random, OpenAccess.Read, OpenShare.Default, Len(RT))
        ' Records are numbered from 1, and dividing LOF by the record length counts only whole
        ' records. A missing log jumps to ERRJP and leaves the grid empty.
        For i = 1 To LOF(fn) \ Len(RT)
            FileGet(fn, RT, i)
            DGV1.Rows.Add(Trim(RT.DRX1), RT.DR1, RT.DR2, RT.DR3, RT.DR4, Trim(RT.DR5))
        Next
        FileClose(fn)
        Exit Sub
ERRJP:
        FileClose(fn)
    End Sub

    Private Sub CmdClr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClr.Click
        If MsgBox("抽選ログをクリアしますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "確認") <> MsgBoxResult.Yes Then Exit Sub
        Call LogClr()
        DGV1.Rows.Clear()
    End Sub

End Class
