Option Compare Text
''' <summary>
''' ツール‐初期化: after a confirmation marks the first registration (初回登録), so that the next
''' start sets up the default settings and counts, and closes the program.
''' </summary>
Public Class kza_init

    Private Sub kza_init_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        If MsgBox("設定と当選データを初期化しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "確認") <> MsgBoxResult.Yes Then Exit Sub
        Call KanriRead()
        初回登録 = True
        Call KanriSet()
        InitEndFlg = True
        MsgBox("ソフトウェアを終了します。" & vbCrLf & "再起動すると初期設定を行います。", MsgBoxStyle.Information, "初期化")
        Me.Close()
    End Sub

    Private Sub CmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEnd.Click
        Me.Close()
    End Sub

End Class
