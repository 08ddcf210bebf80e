Option Compare Text
''' <summary>
''' 設定２‐背景G: ATAGAMuse, which shows the result picture PFNM of the drawn kind in place of its
''' name, and the picture of each kind.
''' </summary>
Public Class kkk_gamset3

    Private Sub kkk_gamset3_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub kkk_gamset3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Call KanriRead()
        ' The check box state is stored back into ATAGAMuse only by CmdUpd.
        CHK1.Checked = ATAGAMuse
        For i = 0 To Kind - 1
            DGV1.Rows.Add(i + 1, Kcnt1(i), PFNM(i))
        Next
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick
        ' Only column 3 opens the file chooser; a click on the header row (RowIndex -1) or on any
        ' other column is ignored.
        If e.RowIndex < 0 Or e.ColumnIndex <> 3 Then Exit Sub
        ' The dialog starts at the current path, and an empty cell gives "" through & "".
        OpenFileDialog1.FileName = DGV1.Rows(e.RowIndex).Cells(2).Value & ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            DGV1.Rows(e.RowIndex).Cells(2).Value = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        Dim i As Integer
        If MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "確認") <> MsgBoxResult.Yes Then Exit Sub
        ATAGAMuse = CHK1.Checked
        ' Only rows 0 to Kind - 1 are written, so PFNM entries from Kind on keep their earlier
        ' values.
        For i = 0 To Kind - 1
            PFNM(i) = DGV1.Rows(i).Cells(2).Value & ""
        Next
        Call KanriSet()
        Me.Close()
    End Sub

End Class
