''' <summary>The start, the settings files and the rules the start rests on.</summary>
Public Class StartTests

    <Fact>
    Public Sub StartReadsTheSettingsAndShowsTheTrial()
        Ui.Fresh()
        ' Kind starts at 0 here, so the 6 seen afterwards can only come from the start reading the
        ' settings that Fresh wrote.
        kzmain.Kind = 0
        Dim f As New kmenu
        Dim label As String = "", shown As Boolean
        Ui.Run(Sub()
                   f.Show()
                   label = f.LB6.Text
                   shown = f.LB6.Visible
                   f.Close()
               End Sub)
        Assert.Equal(6, kzmain.Kind)
        Assert.True(kzmain.TESTver)
        Assert.True(shown)
        Assert.Equal("試用版", label)
        ' Seen is empty, so the start showed no message box and no form was acted on.
        Assert.Empty(Ui.Seen)
    End Sub

    <Fact>
    Public Sub FirstStartWithoutSettingsSetsUpAndReachesTheMenu()
        Ui.Fresh()
        ' Removing these two files makes the start behave as a first start. PressCreate then
        ' answers the drum dialog that this brings up.
        File.Delete(Path.Combine(AppDir, "KANKYOU.REC"))
        File.Delete(Path.Combine(AppDir, "drmwork.bmp"))
        Ui.OnForm = AddressOf Ui.PressCreate
        Dim f As New kmenu
        Ui.Run(Sub()
                   f.Show()
                   f.Close()
               End Sub)
        ' Both files exist again, so the first start wrote its settings and its drum picture.
        Assert.True(File.Exists(Path.Combine(AppDir, "KANKYOU.REC")))
        Assert.True(File.Exists(Path.Combine(AppDir, "drmwork.bmp")))
        Assert.DoesNotContain(Ui.Seen, Function(s) s.StartsWith("起動エラー") Or s.StartsWith("エラー"))
        Assert.Contains(Ui.Seen, Function(s) s.StartsWith("起動時設定"))
    End Sub

    <Fact>
    Public Sub DefaultCountsMakeTheTotals()
        Ui.Fresh()
        Ui.Run(AddressOf kzmain.DataInit)
        ' With the default counts, the total and the count left are both 30.
        Assert.Equal(30L, kzmain.Honsuu)
        Assert.Equal(30L, kzmain.Zansuu)
    End Sub

    <Fact>
    Public Sub SettingsThatCannotBeWrittenAreResetOnce()
        Ui.Fresh()
        ' Readable but not writable, even for root.
        Dim rec = Path.Combine(AppDir, "KANKYOU.REC")
        ' chattr +i makes the file immutable, so even root cannot write it, although it can still
        ' be read.
        Process.Start("chattr", "+i " & rec).WaitForExit()
        Ui.OnForm = AddressOf Ui.PressCreate
        Try
            Ui.Run(AddressOf kzmain.KanriSet)
        Finally
            ' The flag is cleared in Finally so that later calls to Fresh can overwrite the file
            ' even if KanriSet throws.
            Process.Start("chattr", "-i " & rec).WaitForExit()
        End Try
        ' Assert.Single requires the reset message exactly once, so a failed write must not repeat
        ' the reset.
        Assert.Single(Ui.Seen, Function(s) s.StartsWith("くじらだ６:環境設定データを初期設定に戻します"))
    End Sub

    <Fact>
    Public Sub SettingsComeBackFromKankyouRec()
        Ui.Fresh()
        ' Each value is set, written by KanriSet, cleared, then read by KanriRead, so only the
        ' file can bring it back.
        kzmain.Kcnt1(2) = "特賞"
        kzmain.RchUpPtr = 77
        kzmain.GInt7 = 42
        kzmain.GamHyoCtl = True
        Ui.Run(AddressOf kzmain.KanriSet)
        kzmain.Kcnt1(2) = "" : kzmain.RchUpPtr = 0 : kzmain.GInt7 = 0 : kzmain.GamHyoCtl = False
        Ui.Run(AddressOf kzmain.KanriRead)
        Assert.Equal("特賞", kzmain.Kcnt1(2))
        Assert.Equal(77, kzmain.RchUpPtr)
        Assert.Equal(42, kzmain.GInt7)
        Assert.True(kzmain.GamHyoCtl)
        Assert.Empty(Ui.Seen)
    End Sub

    <Fact>
    Public Sub CountsComeBackFromKakurituRec()
        Ui.Fresh()
        ' DataSet writes the counts to KAKURITU.REC and DataRead restores them after they are
        ' cleared.
        kzmain.KAK1(3) = 12 : kzmain.KAK2(3) = 4 : kzmain.Zansuu = 99 : kzmain.Kakhen1 = 1
        Ui.Run(AddressOf kzmain.DataSet)
        kzmain.KAK1(3) = 0 : kzmain.KAK2(3) = 0 : kzmain.Zansuu = 0 : kzmain.Kakhen1 = 0
        Ui.Run(AddressOf kzmain.DataRead)
        Assert.Equal(12, kzmain.KAK1(3))
        Assert.Equal(4, kzmain.KAK2(3))
        Assert.Equal(99, kzmain.Zansuu)
        Assert.Equal(1, kzmain.Kakhen1)
    End Sub

    <Fact>
    Public Sub TaskReadReadsRowsAndRefusesShortOnes()
        ' This test skips Fresh because TaskRead only reads the file it is given.
        Dim fn = Path.Combine(AppDir, "task_test.csv")
        Dim rows As Integer
        ' Two rows of five fields give a return of 2. Dtktsk is indexed from 1 by row and field,
        ' so Dtktsk(2, 1) is 6 and Dtktsk(2, 5) is 3.
        File.WriteAllText(fn, "1,2,3,4,5" & vbCrLf & "6,1,0,2,3" & vbCrLf)
        Ui.Run(Sub() rows = kzmain.TaskRead(fn))
        Assert.Equal(2, rows)
        Assert.Equal(6, kzmain.Dtktsk(2, 1))
        Assert.Equal(3, kzmain.Dtktsk(2, 5))

        File.WriteAllText(fn, "")
        Ui.Run(Sub() rows = kzmain.TaskRead(fn))
        ' An empty file returns 0 rows.
        Assert.Equal(0, rows)

        File.WriteAllText(fn, "1,2,3" & vbCrLf)
        ' Seen is cleared so that only the message from the three-field row is looked for. That
        ' row makes TaskRead return 99.
        Ui.Seen.Clear()
        Ui.Run(Sub() rows = kzmain.TaskRead(fn))
        Assert.Equal(99, rows)
        Assert.Contains(Ui.Seen, Function(s) s.Contains("計画ファイル読み込みエラー"))
    End Sub

    <Fact>
    Public Sub SharesFollowTheTicketsLeft()
        Ui.Fresh()
        ' CL_KEISAN_SOK puts KAK2(0) back to 0 and sets the totals to 30. The shares are then 1/30
        ' for KAK3(0) and 10/30 for KAK3(5), and KAK4 equals KAK3.
        kzmain.KAK2(0) = 1
        kzmain.CL_KEISAN_SOK()
        Assert.Equal(0, kzmain.KAK2(0))
        Assert.Equal(30, kzmain.Honsuu)
        Assert.Equal(30, kzmain.Zansuu)
        Assert.Equal(1 / 30, kzmain.KAK3(0), 5)
        Assert.Equal(10 / 30, kzmain.KAK3(5), 5)
        Assert.Equal(kzmain.KAK3(4), kzmain.KAK4(4))
    End Sub

    <Fact>
    Public Sub LicenceCheckRefusesTheSampleAndAWrongId()
        Ui.Run(Sub()
                   ' Get_WMI runs before SikiSet in the same UI run, and SikiSet must return True.
                   bbwmm.Get_WMI()
                   Assert.True(bbwmm.SikiSet())
               End Sub)
        Assert.Matches("^\d{6}$", kuzisys.DemID)
        ' wakuwaku2 returns False for "SampleID", for a ten-character id that does not match, and
        ' for a five-digit first argument.
        Assert.False(bbwmm.wakuwaku2(kuzisys.DemID, "SampleID"))
        Assert.False(bbwmm.wakuwaku2(kuzisys.DemID, "ABCDEFGHIJ"))
        Assert.False(bbwmm.wakuwaku2("12345", "ABCDEFGHIJ"))
    End Sub

    <Fact>
    Public Sub WithoutKanriRecTheIdIsTheSample()
        ' With no KANRI.REC, IDRead sets UserID to "SampleID" and clears PreSikicode, whatever
        ' they held before.
        File.Delete(Path.Combine(AppDir, "KANRI.REC"))
        kzmain.UserID = "X"
        A_start.PreSikicode = "Y"
        A_start.IDRead()
        Assert.Equal("SampleID", kzmain.UserID)
        Assert.Equal("", A_start.PreSikicode)
    End Sub
End Class
