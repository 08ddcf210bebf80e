''' <summary>設定１: 種類/表現, 本数/確率, 基本動作 and サウンド.</summary>
Public Class Settings1Tests

    <Fact>
    Public Sub KindsDialogSavesNamesAndAChangedKindAsksForTheDrumAgain()
        Ui.Fresh()
        Dim f As New kza_data
        Ui.Dialog(f, Sub()
                         ' Changing from six kinds to three makes CmdUpd clear Gamupd5. It also
                         ' recomputes the totals and shares with DataRead before saving.
                         f.NUM1.Value = 3
                         f.DGV1.Rows(0).Cells(1).Value = "特等"
                         ' Row 6 lies beyond the three kinds but is still saved, because the
                         ' dialog keeps all 16 rows. 当たり is item 1 of the sound column, so
                         ' Kcnt2(6) becomes 1.
                         f.DGV1.Rows(6).Cells(1).Value = "７等"
                         f.DGV1.Rows(6).Cells(2).Value = "当たり"
                         f.DGV1.Rows(6).Cells(3).Value = True
                         f.CmdUpd.PerformClick()
                     End Sub)
        ' The saved files are read back on a UI thread, so the asserts check what KanriSet and
        ' DataSet wrote rather than values left in memory.
        Ui.Run(Sub()
                   kzmain.KanriRead()
                   kzmain.DataRead()
               End Sub)
        Assert.Equal(3, kzmain.Kind)
        ' The totals are those of the kinds that are left.
        Assert.Equal(kzmain.KAK1(0) + kzmain.KAK1(1) + kzmain.KAK1(2), kzmain.Honsuu)
        Assert.Equal(kzmain.Honsuu, kzmain.Zansuu)
        Assert.Equal(1.0, kzmain.KAK3(0) + kzmain.KAK3(1) + kzmain.KAK3(2), 5)
        Assert.Equal("特等", kzmain.Kcnt1(0))
        Assert.Equal(1, kzmain.Kcnt2(6))
        Assert.True(kzmain.Kcnt3(6))
        Assert.False(kzmain.Gamupd5)
    End Sub

    <Fact>
    Public Sub KindsDialogKeepsTheDrumWhenKindStays()
        Ui.Fresh()
        Dim f As New kza_data
        Ui.Dialog(f, Sub()
                         ' Only a reach switch changes and NUM1 keeps the loaded Kind, so Gamupd5
                         ' from the first start stays set.
                         f.DGV1.Rows(1).Cells(4).Value = False
                         f.CmdUpd.PerformClick()
                     End Sub)
        Ui.Run(AddressOf kzmain.KanriRead)
        Assert.True(kzmain.Gamupd5)
        Assert.False(kzmain.Kcnt4(1))
    End Sub

    <Fact>
    Public Sub CountsDialogSetsTicketsAndStartsTheCountsAnew()
        Ui.Fresh()
        ' A drawn count is saved first, so the test can show that saving the ticket counts puts it
        ' back to 0.
        kzmain.KAK2(5) = 4
        Ui.Run(AddressOf kzmain.DataSet)
        Dim f As New k_rnd1
        Ui.Dialog(f, Sub()
                         f.DGV1.Rows(0).Cells(2).Value = "0"
                         f.DGV1.Rows(5).Cells(2).Value = "20"
                         f.CmdUpd.PerformClick()
                     End Sub)
        Ui.Run(AddressOf kzmain.DataRead)
        Assert.Equal(0, kzmain.KAK1(0))
        Assert.Equal(20, kzmain.KAK1(5))
        Assert.Equal(0, kzmain.KAK2(5))
        ' Kind 1 is set to 0 and kind 6 to 20, and the other four kinds keep their first-start
        ' counts. Those four therefore sum to 19, giving 39.
        Assert.Equal(39, kzmain.Zansuu)
        Assert.Equal(0, kzmain.KAK3(0))
        Assert.Equal(20 / 39, kzmain.KAK3(5), 5)
        ' A kind with no ticket is never drawn.
        For n = 1 To 20
            kzmain.確率ADJ()
            Assert.NotEqual(0, kzmain.SDX)
        Next
    End Sub

    <Fact>
    Public Sub CountsDialogKeepsFixedChances()
        Ui.Fresh()
        Dim f As New k_rnd1
        Ui.Dialog(f, Sub()
                         ' With the fixed-chance switch on, percentages are entered and CmdUpd
                         ' divides them by 100, so 50 becomes 0.5 and 10 becomes 0.1.
                         f.CHK1.Checked = True
                         For i = 0 To 5
                             f.DGV1.Rows(i).Cells(5).Value = If(i = 0, "50", "10")
                         Next
                         f.CmdUpd.PerformClick()
                     End Sub)
        Ui.Run(AddressOf kzmain.DataRead)
        Assert.Equal(1, kzmain.Kakhen1)
        Assert.Equal(0.5, kzmain.KAK4(0), 5)
        Assert.Equal(0.1, kzmain.KAK4(3), 5)
        ' KAK3(0) stays 1/30, the ticket share from the first start, so saving fixed chances
        ' leaves the shares computed from tickets untouched.
        Assert.Equal(1 / 30, kzmain.KAK3(0), 5)
    End Sub

    <Fact>
    Public Sub BasicsDialogSavesTimesDirectionStartAndSwitches()
        Ui.Fresh()
        Dim f As New kza_kan
        Ui.Dialog(f, Sub()
                         f.NUM1.Value = 9
                         f.NUM4.Value = 7
                         f.CMB1.SelectedIndex = 2
                         f.CMB2.SelectedIndex = 3
                         f.CHK1.Checked = False
                         f.CHK3.Checked = True
                         f.CmdUpd.PerformClick()
                     End Sub)
        Ui.Run(AddressOf kzmain.KanriRead)
        Assert.Equal(9, kzmain.StpTime)
        Assert.Equal(7, kzmain.FrzTime)
        ' Combo index 2 is saved as DousaMode 3.
        Assert.Equal(3, kzmain.DousaMode)
        Assert.Equal(3, kzmain.DispStartNo)
        Assert.False(kzmain.KeyStpUse)
        Assert.True(kzmain.LogUse)

        Dim g As New kza_kan
        Ui.Dialog(g, Sub()
                         g.CMB2.SelectedIndex = 0
                         g.CmdUpd.PerformClick()
                     End Sub)
        Ui.Run(AddressOf kzmain.KanriRead)
        ' Index 0 of the start combo is saved as 99, while index 3 above was saved as 3.
        Assert.Equal(99, kzmain.DispStartNo)
    End Sub

    <Fact>
    Public Sub SoundDialogSavesTheFilesAndTheSwitch()
        Ui.Fresh()
        Dim f As New kza_snd
        Dim shown As String = ""
        Ui.Dialog(f, Sub()
                         shown = f.DGV1.Rows(1).Cells(1).Value
                         ' 試聴 on a shipped sound plays it; on a missing file SndGO shows the error.
                         Dim tryButton = GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                         ' Cell (3, 1) is the try button of row 1. Invoking the non-public
                         ' OnCellContentClick raises the click as a user would.
                         tryButton.Invoke(f.DGV1, {New DataGridViewCellEventArgs(3, 1)})
                         f.DGV1.Rows(3).Cells(1).Value = "/tmp/nothere.wav"
                         tryButton.Invoke(f.DGV1, {New DataGridViewCellEventArgs(3, 3)})
                         f.CHK1.Checked = False
                         f.DGV1.Rows(3).Cells(1).Value = "/tmp/other.wav"
                         f.CmdUpd.PerformClick()
                     End Sub)
        Ui.Run(AddressOf kzmain.KanriRead)
        Assert.EndsWith("bighit1.wav", shown)
        ' Only one entry containing " : " was seen, and it is the missing file's error, so trying
        ' the shipped sound showed none.
        Assert.Single(Ui.Seen, Function(s) s.Contains(" : "))
        Assert.Contains(Ui.Seen, Function(s) s.Contains("/tmp/nothere.wav : "))
        Assert.False(kzmain.SndUse)
        Assert.Equal("/tmp/other.wav", kzmain.SNDX(3))
    End Sub

    <Fact>
    Public Sub NoIsNotSaved()
        Ui.Fresh()
        Dim f As New kza_kan
        ' The confirmation is answered No, so CmdUpd exits before saving and StpTime keeps its
        ' first-start value of 5.
        Ui.Answer = MsgBoxResult.No
        Ui.Dialog(f, Sub()
                         f.NUM1.Value = 30
                         f.CmdUpd.PerformClick()
                     End Sub)
        Ui.Run(AddressOf kzmain.KanriRead)
        Assert.Equal(5, kzmain.StpTime)
    End Sub
End Class
