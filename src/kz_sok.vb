Option Compare Text
''' <summary>
''' ゲーム‐新規ゲーム: after a confirmation, every drawn count goes back to 0 (CL_KEISAN_SOK) and is
''' saved.
''' </summary>
Public Class kz_sok

    Private Sub kz_sok_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        If MsgBox("新規ゲームを開始しますか？" & vbCrLf & "当選数はすべて0になります。", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "確認") <> MsgBoxResult.Yes Then Exit Sub
        ' The saved counts are loaded first, so that CL_KEISAN_SOK and DataSet work from the file
        ' and not from whatever happens to be in memory.
        Call DataRead()
        Call CL_KEISAN_SOK()
        Call DataSet()
        MsgBox("新規ゲームを開始しました。", MsgBoxStyle.Information, "新規ゲーム")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without touching any count.
    ''' </summary>
    Private Sub CmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEnd.Click
        Me.Close()
    End Sub

End Class
