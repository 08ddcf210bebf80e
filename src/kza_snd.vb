Option Compare Text
''' <summary>
''' 設定１‐サウンド: SndUse and the five sounds SNDX(0 to 4): start, 大当たり, 当たり, はずれ and
''' reach, each with a file chooser and a try button.
''' </summary>
Public Class kza_snd

    Private Sub kza_snd_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Stops any sound that a try button started, so it does not keep playing after the form is
        ' gone.
        Call SndSTP()
        Me.Dispose()
    End Sub

    Private Sub kza_snd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SyuNM() As String = {"スタート", "大当たり", "当たり", "はずれ", "リーチ"}
        Dim i As Integer
        Call KanriRead()
        CHK1.Checked = SndUse
        ' Row i shows SNDX(i), so the row index doubles as the sound number that SndGO and CmdUpd
        ' use.
        For i = 0 To 4
            DGV1.Rows.Add(SyuNM(i), SNDX(i))
        Next
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        ' Column 2 picks a file into column 1, and column 3 plays that row.
        If e.ColumnIndex = 2 Then
            OpenFileDialog1.FileName = DGV1.Rows(e.RowIndex).Cells(1).Value & ""
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then DGV1.Rows(e.RowIndex).Cells(1).Value = OpenFileDialog1.FileName
        End If
        If e.ColumnIndex = 3 Then
            ' A try sets SndUse and SNDX(row) in memory before calling SndGO. These values are
            ' written to the file only by CmdUpd, but they stay in memory until the next
            ' KanriRead, even if the form is closed without saving.
            SndUse = CHK1.Checked
            SNDX(e.RowIndex) = DGV1.Rows(e.RowIndex).Cells(1).Value & ""
            Call SndGO(e.RowIndex)
        End If
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        Dim i As Integer
        If MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "確認") <> MsgBoxResult.Yes Then Exit Sub
        SndUse = CHK1.Checked
        For i = 0 To 4
            SNDX(i) = DGV1.Rows(i).Cells(1).Value & ""
        Next
        Call KanriSet()
        Me.Close()
    End Sub

End Class
