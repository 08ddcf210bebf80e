Option Compare Text
''' <summary>
''' 設定２‐ドラム: the drum picture PFNM2 of each kind. 作成 builds the reel files that KZ_M5 and
''' KZ_M5_Disp load: drmwork.bmp, one column of Kind + 2 cells of DrmSizeXW x DrmSizeXH, and
''' drmwork2.bmp, the same cells in one row. The last two cells repeat kinds 0 and 1.
''' </summary>
Public Class kkk_gamset2

    Private Sub kkk_gamset2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub kkk_gamset2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Call KanriRead()
        For i = 0 To Kind - 1
            DGV1.Rows.Add(i + 1, Kcnt1(i), PFNM2(i))
        Next
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick
        ' Only column 3 opens the file chooser; a click on the header row (RowIndex -1) or on any
        ' other column does nothing.
        If e.RowIndex < 0 Or e.ColumnIndex <> 3 Then Exit Sub
        ' The dialog starts at the path already in column 2, and & "" turns an empty cell
        ' (Nothing) into "".
        OpenFileDialog1.FileName = DGV1.Rows(e.RowIndex).Cells(2).Value & ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            DGV1.Rows(e.RowIndex).Cells(2).Value = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        Dim i As Integer
        Dim FlName As String = ""
        If MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "確認") <> MsgBoxResult.Yes Then Exit Sub

        ' From here on, any failure jumps to ERRJP, which names the file last in FlName (for
        ' example a picture that cannot be loaded). PFNM2, Gamupd5 and the settings file are then
        ' left as they were.
        On Error GoTo ERRJP
        Dim Bm1 As New Bitmap(DrmSizeXW, DrmSizeXH * (Kind + 2), Imaging.PixelFormat.Format24bppRgb)
        Dim Bm2 As New Bitmap(DrmSizeXW * (Kind + 2), DrmSizeXH, Imaging.PixelFormat.Format24bppRgb)
        Using G1 As Graphics = Graphics.FromImage(Bm1), G2 As Graphics = Graphics.FromImage(Bm2)
            ' There are Kind + 2 cells, and i Mod Kind wraps the last two back to rows 0 and 1.
            ' With Kind = 5, i runs 0 to 6, so i = 5 and 6 draw kinds 0 and 1 again, and Bm1 is 7
            ' * DrmSizeXH high.
            For i = 0 To Kind + 1
                FlName = DGV1.Rows(i Mod Kind).Cells(2).Value & ""
                ' Each picture is stretched to one cell and disposed at once, so Image.FromFile
                ' does not keep the source file locked.
                Using Img As Image = Image.FromFile(FlName)
                    G1.DrawImage(Img, 0, DrmSizeXH * i, DrmSizeXW, DrmSizeXH)
                    G2.DrawImage(Img, DrmSizeXW * i, 0, DrmSizeXW, DrmSizeXH)
                End Using
            Next
        End Using
        FlName = My.Application.Info.DirectoryPath & "\drmwork.bmp"
        ' FileMode.Create replaces any earlier reel file of the same name.
        Using FS As New IO.FileStream(FlName, IO.FileMode.Create)
            Bm1.Save(FS, Imaging.ImageFormat.Bmp)
        End Using
        FlName = My.Application.Info.DirectoryPath & "\drmwork2.bmp"
        Using FS As New IO.FileStream(FlName, IO.FileMode.Create)
            Bm2.Save(FS, Imaging.ImageFormat.Bmp)
        End Using
        Bm1.Dispose()
        Bm2.Dispose()

        ' The chosen paths are kept only after both reel files have been written.
        For i = 0 To Kind - 1
            PFNM2(i) = DGV1.Rows(i).Cells(2).Value & ""
        Next
        ' Gamupd5 marks that the reel files match the current kinds; kza_data clears it when Kind
        ' changes.
        Gamupd5 = True
        画面変更 = False
        Call KanriSet()
        Me.Close()
        Exit Sub
ERRJP:
        MsgBox("ドラム画像を作成できません！" & vbCrLf & FlName & vbCrLf & Err.Description, MsgBoxStyle.Critical, "エラー")
    End Sub

End Class
