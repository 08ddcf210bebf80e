''' <summary>ツール: 抽選ログ, シュミレーション, モード and 初期化.</summary>
Public Class ToolsTests

    <Fact>
    Public Sub LogDialogListsTheDrawsAndClearsAfterYes()
        Ui.Fresh()
        ' Each pass logs one draw, so the log dialog should list three rows.
        For n = 1 To 3
            kzmain.確率ADJ()
            kzmain.LogWrite()
        Next
        Dim f As New k_tr1
        Dim listed, after As Integer
        Ui.Dialog(f, Sub()
                         listed = f.DGV1.Rows.Count
                         ' CmdClr asks first. Ui answers Yes by default, and the log file is then
                         ' emptied to zero length rather than deleted.
                         f.CmdClr.PerformClick()
                         after = f.DGV1.Rows.Count
                     End Sub)
        Assert.Equal(3, listed)
        Assert.Equal(0, after)
        Assert.Equal(0L, New FileInfo(Path.Combine(AppDir, "kuziralog.dat")).Length)
    End Sub

    <Fact>
    Public Sub SimulationCountsAddUpAndLeaveTheSavedCounts()
        Ui.Fresh()
        ' KAK2(5) = 2 is saved before the simulation. NUM1's maximum of 28 is the default 30 minus
        ' these 2.
        kzmain.KAK2(5) = 2
        kzmain.CL_KEISAN()
        Ui.Run(AddressOf kzmain.DataSet)
        ' The saved counts are copied byte for byte so that the check at the end proves the
        ' simulation wrote nothing back.
        Dim before = File.ReadAllBytes(Path.Combine(AppDir, "KAKURITU.REC"))
        Dim f As New k_tr2
        Dim total As Long, most As Decimal, ninth As Long
        Ui.Dialog(f, Sub()
                         most = f.NUM1.Maximum
                         f.NUM1.Value = 20
                         f.CmdRun.PerformClick()
                         For Each r As DataGridViewRow In f.DGV1.Rows
                             ' Column 1 holds the draws for each row, so over all rows it adds up
                             ' to the 20 asked for in NUM1.
                             total += CLng(r.Cells(1).Value)
                         Next
                         ninth = CLng(f.DGV1.Rows(0).Cells(1).Value)
                     End Sub)
        Assert.Equal(28D, most)
        Assert.Equal(20L, total)
        ' Row 0 can hold only 0 or 1, which fits the single ticket that KAK3(0) = 1/30 gives that
        ' row.
        Assert.InRange(ninth, 0L, 1L)
        Assert.Equal(before, File.ReadAllBytes(Path.Combine(AppDir, "KAKURITU.REC")))
    End Sub

    <Fact>
    Public Sub ModeDialogSavesADisplayModeWithAGoodFile()
        Ui.Fresh()
        Dim f As New k_tr3
        Ui.Dialog(f, Sub()
                         ' CMB1's index is saved as DisPlayMode and NUM1 as WStrTime. No display
                         ' data error is shown for the file the dialog uses.
                         f.CMB1.SelectedIndex = 2
                         f.NUM1.Value = 7
                         f.CmdUpd.PerformClick()
                     End Sub)
        Ui.Run(AddressOf kzmain.KanriRead)
        Assert.Equal(2, kzmain.DisPlayMode)
        Assert.Equal(7, kzmain.WStrTime)
        Assert.DoesNotContain(Ui.Seen, Function(s) s.StartsWith("ディスプレイデータエラー"))
        ' The display form takes its results from the file in its order.
        Assert.Equal(6, kzmain.Dtktsk(1, 1))
    End Sub

    <Fact>
    Public Sub ModeDialogReportsBadRowsAndRefusesAnEmptyFile()
        Ui.Fresh()
        Dim bad = Path.Combine(AppDir, "bad_task.csv")
        ' Each faulty row is reported with its row number in brackets: row 1 has 9 in its second
        ' field, and row 2 repeats a number.
        File.WriteAllText(bad, "1,9,0,2,3" & vbCrLf & "2,1,0,2,3" & vbCrLf)
        Dim f As New k_tr3
        Ui.Dialog(f, Sub()
                         f.CMB1.SelectedIndex = 1
                         f.TXT1.Text = bad
                         f.CmdUpd.PerformClick()
                     End Sub)
        Assert.Contains(Ui.Seen, Function(s) s.StartsWith("ディスプレイデータエラー:回転方向の範囲外:[1]"))
        Assert.Contains(Ui.Seen, Function(s) s.StartsWith("ディスプレイデータエラー:リーチの№が当たり№と重複[2]"))

        ' Fresh is not called again, so DisPlayMode still reads 1 afterwards rather than 3, which
        ' shows that the empty file kept index 3 from being saved.
        File.WriteAllText(bad, "")
        Dim g As New k_tr3
        Ui.Dialog(g, Sub()
                         g.CMB1.SelectedIndex = 3
                         g.TXT1.Text = bad
                         g.CmdUpd.PerformClick()
                     End Sub)
        Ui.Run(AddressOf kzmain.KanriRead)
        Assert.Equal(1, kzmain.DisPlayMode)
    End Sub

    <Fact>
    Public Sub InitMarksTheFirstRegistrationAndClosesTheMenu()
        Ui.Fresh()
        ' A count of 1 is saved so that reading 0 after the next start proves that the counts were
        ' set up again.
        kzmain.KAK2(0) = 1
        Ui.Run(AddressOf kzmain.DataSet)
        Dim m As New kmenu
        Dim closed As Boolean
        ' The init dialog opened by MN903 is confirmed through its CmdUpd, which closes the menu
        ' and sets InitEndFlg.
        Ui.OnForm = Sub(d) If TypeOf d Is kza_init Then CType(d, kza_init).CmdUpd.PerformClick()
        Ui.Run(Sub()
                   m.Show()
                   AddHandler m.FormClosed, Sub() closed = True
                   m.MN903.PerformClick()
               End Sub)
        Assert.True(closed)
        Assert.True(kzmain.InitEndFlg)
        Ui.Run(AddressOf kzmain.KanriRead)
        ' 初回登録 is saved as True, and after the next start sets things up it reads False.
        Assert.True(kzmain.初回登録)
        ' The next start sets up the defaults and counts again.
        Ui.OnForm = AddressOf Ui.PressCreate
        Dim again As New kmenu
        Ui.Run(Sub()
                   again.Show()
                   again.Close()
               End Sub)
        Ui.Run(AddressOf kzmain.DataRead)
        Assert.Equal(0, kzmain.KAK2(0))
        Assert.False(kzmain.初回登録)
        Assert.Contains(Ui.Seen, Function(s) s.StartsWith("くじらだ:<< インストール / 初期設定要求 >>"))
    End Sub
End Class
