Option Compare Text
''' <summary>
''' ツール‐モード: DisPlayMode (0 normal, 1 display by click, 2 display every WStrTime seconds,
''' 3 display repeating, 4 repeating draws by 確率ADJ), the display data file SgFlName that modes 1
''' to 3 show in its order, and WStrTime.
''' </summary>
Public Class k_tr3

    Private Sub k_tr3_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub k_tr3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call KanriRead()
        CMB1.SelectedIndex = DisPlayMode
        TXT1.Text = SgFlName
        NUM1.Value = WStrTime
    End Sub

    Private Sub CmdRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRef.Click
        OpenFileDialog1.FileName = TXT1.Text
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then TXT1.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub CmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpd.Click
        If MsgBox("設定を登録しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "確認") <> MsgBoxResult.Yes Then Exit Sub
        ' The display modes read the data file: it is checked before the mode is saved.
        If CMB1.SelectedIndex >= 1 And CMB1.SelectedIndex <= 3 Then
            FcEnd = False
            Call TaskCHeck(TaskRead(TXT1.Text), Kind)
            If FcEnd Then Exit Sub
        End If
        DisPlayMode = CMB1.SelectedIndex
        SgFlName = TXT1.Text
        WStrTime = NUM1.Value
        Call KanriSet()
        Me.Close()
    End Sub

End Class
