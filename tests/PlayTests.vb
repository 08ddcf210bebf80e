Imports System.Reflection

''' <summary>プレイ and what it rests on: the draw, the reel, the log, 当選状況 and 新規ゲーム.</summary>
Public Class PlayTests

    ''' <summary>
    ''' Sums KAK2 over the first Kind entries. The tests use the total to check how many draws have
    ''' been made across all kinds.
    ''' </summary>
    Private Shared Function Drawn() As Long
        Dim n As Long
        For i = 0 To kzmain.Kind - 1
            n += kzmain.KAK2(i)
        Next
        Return n
    End Function

    Private Shared Sub Key(f As Form, k As Keys)
        ' KZ_M5_KeyDown is private. It is invoked directly with the form as sender, so key
        ' handling runs without focus or real keyboard input.
        f.GetType().GetMethod("KZ_M5_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, New KeyEventArgs(k)})
    End Sub

    <Fact>
    Public Sub EnterSpinsTheDrumAndStopsOnADrawnKind()
        Ui.Fresh()
        kzmain.StpTime = 1 : kzmain.RehTime = 1 : kzmain.FrhTime = 1 : kzmain.LogUse = True
        Ui.Run(AddressOf kzmain.KanriSet)
        Dim f As New KZ_M5
        Dim result As String = ""
        Ui.Dialog(f, Sub()
                         Key(f, Keys.Enter)
                         result = f.LB1.Text
                     End Sub)
        Ui.Run(AddressOf kzmain.DataRead)
        Assert.Equal(1, Drawn())
        Assert.Equal(29, kzmain.Zansuu)
        Assert.Equal(kzmain.Kcnt1(kzmain.SDX), result)
        Assert.Equal(1, kzmain.KAK2(kzmain.SDX))
        ' Integer division by 57 counts whole log records. A file holding exactly one record is 57
        ' bytes long.
        Assert.Equal(1L, New FileInfo(Path.Combine(AppDir, "kuziralog.dat")).Length \ 57)
    End Sub

    ' The colour on screen at a point of a shown form, once the form has painted itself again.
    Private Shared Function ColourAt(f As Form, p As Point) As Integer
        ' Refresh repaints the form synchronously before the pixel is read. CopyFromScreen reads
        ' what is actually on the screen, so the form must be visible and uncovered, and
        ' PointToScreen turns client coordinates into screen coordinates.
        f.Refresh()
        Using b As New Bitmap(1, 1), g = Graphics.FromImage(b)
            g.CopyFromScreen(f.PointToScreen(p), Point.Empty, New Size(1, 1))
            Return b.GetPixel(0, 0).ToArgb()
        End Using
    End Function

    ''' <summary>
    ''' The frame must be blue at (97, 150) before the spin, after it, and in KZ_M5_Disp exactly
    ''' when wakuUse is above 0. With 0 the pixel must not be blue.
    ''' </summary>
    <Theory>
    <InlineData(0)>
    <InlineData(2)>
    Public Sub StillFrameStaysAroundTheDrum(wakuUse As Integer)
        Ui.Fresh()
        kzmain.StpTime = 1 : kzmain.RehTime = 1 : kzmain.FrhTime = 1
        kzmain.DrmSizeCH = True : kzmain.DrmItchX = 100 : kzmain.DrmItchY = 100
        kzmain.WakuUse = wakuUse : kzmain.WakuW = 8 : kzmain.WakuColBase = &HFF0000
        Ui.Run(AddressOf kzmain.KanriSet)
        ' Just left of the drum, on the outer half of the frame.
        Dim onFrame As New Point(97, 150)
        Dim f As New KZ_M5
        Dim before, after, display As Integer
        Ui.Dialog(f, Sub()
                         before = ColourAt(f, onFrame)
                         Key(f, Keys.Enter)
                         after = ColourAt(f, onFrame)
                     End Sub)
        Dim g As New KZ_M5_Disp
        Ui.Dialog(g, Sub() display = ColourAt(g, onFrame))
        For Each c In {before, after, display}
            Assert.Equal(wakuUse > 0, c = Color.Blue.ToArgb())
        Next
    End Sub

    ''' <summary>
    ''' Returns Nothing when no private instance field has that name. The GetValue and SetValue
    ''' calls on the result would then throw.
    ''' </summary>
    Private Shared Function Field(f As Form, name As String) As FieldInfo
        Return f.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function

    ''' <summary>
    ''' With DispStartNo 3, both windows must open with PIC1's Top at −2 × GAM_H2 and PXC1's Left at
    ''' −2 × GAM_W2. For example, GAM_H2 = 50 gives Top = −100.
    ''' </summary>
    <Theory>
    <InlineData(GetType(KZ_M5))>
    <InlineData(GetType(KZ_M5_Disp))>
    Public Sub DrumStartsOnTheSetCell(form As Type)
        Ui.Fresh()
        kzmain.DispStartNo = 3
        Ui.Run(AddressOf kzmain.KanriSet)
        Dim f = CType(Activator.CreateInstance(form), Form)
        Dim top, left, h, w As Long
        Ui.Dialog(f, Sub()
                         top = f.Controls.Find("PIC1", True)(0).Top
                         left = f.Controls.Find("PXC1", True)(0).Left
                         h = Field(f, "GAM_H2").GetValue(f)
                         w = Field(f, "GAM_W2").GetValue(f)
                     End Sub)
        Assert.Equal(-2 * h, top)
        Assert.Equal(-2 * w, left)
    End Sub

    ' A reach of the given kind from cell 0, with 1 and 2 as the other cells and 0 drawn: kind 1
    ' passes between 0 and 1, and kind 5 with no reach time ends at once on the drawn cell.
    <Theory>
    <InlineData(GetType(KZ_M5), "ReachACT", 1, 1)>
    <InlineData(GetType(KZ_M5), "H_ReachACT", 1, 1)>
    <InlineData(GetType(KZ_M5_Disp), "ReachACT", 1, 1)>
    <InlineData(GetType(KZ_M5_Disp), "H_ReachACT", 1, 1)>
    <InlineData(GetType(KZ_M5), "ReachACT", 5, 0)>
    <InlineData(GetType(KZ_M5), "H_ReachACT", 5, 0)>
    <InlineData(GetType(KZ_M5_Disp), "ReachACT", 5, 0)>
    <InlineData(GetType(KZ_M5_Disp), "H_ReachACT", 5, 0)>
    Public Sub ReachGoesOnlyToItsCellsAndEnds(form As Type, method As String, kind As Integer, rehTime As Integer)
        Ui.Fresh()
        kzmain.RehTime = rehTime
        Ui.Run(AddressOf kzmain.KanriSet)
        kzmain.StpReachsyu = kind : kzmain.SDX = 0
        Dim f = CType(Activator.CreateInstance(form), Form)
        Dim targets As New HashSet(Of Integer)
        Dim finished As Boolean
        Ui.Dialog(f, Sub()
                         Field(f, "TSdx").SetValue(f, 0)
                         Field(f, "TSdx2").SetValue(f, 1)
                         Field(f, "TSdx3").SetValue(f, 2)
                         ' The last draw's cell.
                         Field(f, "NMX").SetValue(f, 3)
                         ' TickCount masked with &H7FFFFFFF is the same value that timeGetTime
                         ' returns. 開始2 therefore holds the current time, so the reach starts
                         ' timing from now.
                         Field(f, "開始2").SetValue(f, CLng(Environment.TickCount And &H7FFFFFFF))
                         ' The sideways strip runs in direction 2 or 3.
                         Field(f, "DrmForw").SetValue(f, If(method.StartsWith("H_"), 2S, 0S))
                         ' The WinForms Timer fires only when messages are processed. Its 10 ms
                         ' samples of NMX are taken only while the invoked reach method lets
                         ' messages run, and none after it returns.
                         Dim tm As New Timer With {.Interval = 10}
                         AddHandler tm.Tick, Sub() targets.Add(Field(f, "NMX").GetValue(f))
                         tm.Start()
                         f.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
                         tm.Dispose()
                         finished = Field(f, "ReachActDone").GetValue(f)
                     End Sub)
        Assert.True(finished)
        ' Assert.Subset takes the superset first. Every sampled NMX must be 0 or 1, and an empty
        ' sample set passes as well.
        Assert.Subset(New HashSet(Of Integer) From {0, 1}, targets)
    End Sub

    ' Draws without a reach, with the flash, and runs act once the given stage is reached.
    Private Shared Function CloseDuring(stage As Func(Of KZ_M5, Boolean), act As Action(Of KZ_M5)) As Integer
        Ui.Fresh()
        kzmain.StpTime = 3 : kzmain.FrhTime = 3 : kzmain.FrzTime = 5 : kzmain.WakuUse = 2
        kzmain.RchSyu = 0 : kzmain.RchUpPtr = 0
        For i = 0 To 5
            kzmain.Kcnt3(i) = True
        Next
        Ui.Run(AddressOf kzmain.KanriSet)
        Dim f As New KZ_M5
        Dim sw As New Stopwatch
        Ui.Dialog(f, Sub()
                         Dim tm As New Timer With {.Interval = 50}
                         AddHandler tm.Tick, Sub()
                                                 If Not stage(f) Then Exit Sub
                                                 tm.Dispose()
                                                 sw.Start()
                                                 act(f)
                                             End Sub
                         tm.Start()
                         Key(f, Keys.Enter)
                     End Sub)
        ' The stopwatch starts only inside act. If the stage never comes, this returns 0, which
        ' fails the tests' lower bound of 1.
        Return sw.ElapsedMilliseconds
    End Function

    <Fact>
    Public Sub EscapeDuringTheFlashEndsTheDrawAtOnce()
        ' The stage is TMR_BK3 running, during the flash. After Escape, the prompt "確認:強制終了しますか"
        ' must appear and the draw must end within 3 s.
        Dim ms = CloseDuring(Function(f) f.TMR_BK3.Enabled, Sub(f) Key(f, Keys.Escape))
        Assert.Contains(Ui.Seen, Function(s) s.StartsWith("確認:強制終了しますか"))
        Assert.InRange(ms, 1, 3000)
    End Sub

    <Fact>
    Public Sub ClosingTheWindowDuringTheSpinEndsTheDrawAtOnce()
        ' The stage is DrmActLevel reaching 2, during the spin. Closing the form then must end the
        ' draw within 2 s.
        Dim ms = CloseDuring(Function(f) CInt(Field(f, "DrmActLevel").GetValue(f)) = 2, Sub(f) f.Close())
        Assert.InRange(ms, 1, 2000)
    End Sub

    <Fact>
    Public Sub ClickDirectionIsTakenInTheWindow()
        Ui.Fresh()
        kzmain.DousaMode = 9 : kzmain.StpTime = 1 : kzmain.RehTime = 1 : kzmain.FrhTime = 1
        kzmain.FormSizeA = False : kzmain.FormSizeX = 400 : kzmain.FormSizeY = 300
        kzmain.FormPlaceX = 400 : kzmain.FormPlaceY = 300
        Ui.Run(AddressOf kzmain.KanriSet)
        Dim f As New KZ_M5
        Dim forw As Short
        Ui.Dialog(f, Sub()
                         ' Near the bottom edge, which spins the drum with NTop rising.
                         Cursor.Position = f.PointToScreen(New Point(200, 290))
                         f.GetType().GetMethod("KZ_M5_MouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, New MouseEventArgs(MouseButtons.Left, 1, 200, 290, 0)})
                         forw = Field(f, "DrmForw").GetValue(f)
                     End Sub)
        Assert.Equal(1S, forw)
    End Sub

    <Fact>
    Public Sub PlayWithNoTicketLeftSaysSo()
        Ui.Fresh()
        For i = 0 To 5
            kzmain.KAK2(i) = kzmain.KAK1(i)
        Next
        kzmain.CL_KEISAN()
        Ui.Run(AddressOf kzmain.DataSet)
        Ui.Run(Sub() Call New KZ_M5().ShowDialog())
        Assert.Contains(Ui.Seen, Function(s) s.StartsWith("終了:残り本数がありません"))
    End Sub

    <Fact>
    Public Sub DrumDialogBuildsBothReelFiles()
        Ui.Fresh()
        File.Delete(Path.Combine(AppDir, "drmwork.bmp"))
        kzmain.Gamupd5 = False
        kzmain.DrmSizeXW = 40 : kzmain.DrmSizeXH = 30
        Ui.Run(AddressOf kzmain.KanriSet)
        Dim f As New kkk_gamset2
        Ui.Dialog(f, Sub() f.CmdUpd.PerformClick())
        Using b1 As New Bitmap(Path.Combine(AppDir, "drmwork.bmp")), b2 As New Bitmap(Path.Combine(AppDir, "drmwork2.bmp"))
            Assert.Equal(New Size(40, 30 * 8), b1.Size)
            Assert.Equal(New Size(40 * 8, 30), b2.Size)
        End Using
        Assert.True(kzmain.Gamupd5)
        Assert.False(kzmain.画面変更)
    End Sub

    <Fact>
    Public Sub ResultTableShowsEachKindAndTheTotals()
        Ui.Fresh()
        kzmain.KAK2(5) = 3
        kzmain.CL_KEISAN()
        Ui.Run(AddressOf kzmain.DataSet)
        Dim f As New Ata_hyo
        Dim rows As New List(Of String)
        Dim left As String = ""
        Ui.Dialog(f, Sub()
                         For Each r As DataGridViewRow In f.DGV1.Rows
                             rows.Add(String.Join(",", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value)))
                         Next
                         left = f.LB2.Text
                     End Sub)
        Assert.Equal(6, rows.Count)
        Assert.Equal("はずれ,10,3,7", rows(5))
        Assert.Equal("１等,1,0,1", rows(0))
        Assert.Equal("27", left)
    End Sub

    <Theory>
    <InlineData(MsgBoxResult.Yes, 0)>
    <InlineData(MsgBoxResult.No, 2)>
    Public Sub NewGameBringsTheCountsBackAfterYes(answer As MsgBoxResult, expected As Long)
        Ui.Fresh()
        kzmain.KAK2(1) = 2
        kzmain.CL_KEISAN()
        Ui.Run(AddressOf kzmain.DataSet)
        Dim f As New kz_sok
        Ui.Answer = answer
        Ui.Dialog(f, Sub() f.CmdUpd.PerformClick())
        Ui.Run(AddressOf kzmain.DataRead)
        Assert.Equal(expected, kzmain.KAK2(1))
        Assert.Equal(30 - expected, kzmain.Zansuu)
    End Sub

    <Fact>
    Public Sub AnExhaustedKindIsNeverDrawnAndCountsStayConsistent()
        Ui.Fresh()
        kzmain.KAK2(5) = 10
        kzmain.CL_KEISAN()
        For n = 1 To 15
            kzmain.確率ADJ()
            Assert.NotEqual(5, kzmain.SDX)
            Assert.Equal(kzmain.Honsuu - 10 - n, kzmain.Zansuu)
            Assert.Equal(10 + n, Drawn())
            Assert.Equal(CSng(kzmain.KAK1(0) - kzmain.KAK2(0)) / kzmain.Zansuu, kzmain.KAK3(0), 5)
        Next
        Ui.Run(AddressOf kzmain.DataRead)
        Assert.Equal(25, Drawn())
    End Sub

    <Fact>
    Public Sub ReachPicturesDifferFromTheResultAndEachOther()
        Ui.Fresh()
        kzmain.RchUpPtr = 100 : kzmain.RchSyu = 100
        Dim reaches As New HashSet(Of Integer)
        For n = 1 To 25
            kzmain.確率ADJ()
            reaches.Add(kzmain.StpReachsyu)
            Assert.InRange(kzmain.StpReachsyu, 1, 5)
            Assert.NotEqual(kzmain.SDX, kzmain.SDX2)
            Assert.NotEqual(kzmain.SDX, kzmain.SDX3)
            Assert.NotEqual(kzmain.SDX2, kzmain.SDX3)
            Assert.Equal(kzmain.Kcnt3(kzmain.SDX), kzmain.StpFrsh)
        Next
        Assert.True(reaches.Count > 1)
    End Sub

    <Fact>
    Public Sub OneKindGivesNoReach()
        Ui.Fresh()
        kzmain.Kind = 1
        kzmain.RchUpPtr = 100 : kzmain.RchSyu = 100
        kzmain.CL_KEISAN_SOK()
        kzmain.確率ADJ()
        Assert.Equal(0, kzmain.SDX)
        Assert.Equal(0, kzmain.StpReachsyu)
    End Sub

    <Fact>
    Public Sub FixedChancesAreFollowed()
        Ui.Fresh()
        kzmain.Kakhen1 = 1
        For i = 0 To 5
            kzmain.KAK4(i) = 0
        Next
        kzmain.KAK4(2) = 1
        For n = 1 To 5
            kzmain.確率ADJ()
            Assert.Equal(2, kzmain.SDX)
        Next
        ' Its tickets gone, the others come up although their chance is 0.
        kzmain.確率ADJ()
        Assert.NotEqual(2, kzmain.SDX)
    End Sub

    <Fact>
    Public Sub LogRecordsHoldTheDraw()
        Ui.Fresh()
        kzmain.確率ADJ()
        kzmain.LogWrite()
        kzmain.確率ADJ()
        kzmain.LogWrite()
        Dim f As New k_tr1
        Dim cells As New List(Of String)
        Ui.Dialog(f, Sub() cells.AddRange(f.DGV1.Rows(1).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value))))
        ' Row 1 is the second record, so its cells are compared with SDX and StpReachsyu, which
        ' still hold the second draw. Cell 0 is its number, "2".
        Assert.Equal("2", cells(0))
        Assert.Equal(kzmain.FItm(kzmain.SDX + 1), cells(1))
        Assert.Equal(kzmain.FItm(kzmain.StpReachsyu), cells(2))
        Assert.Equal(Format(Now, "yy/MM/dd"), cells(3))
        Assert.Equal(kzmain.Kcnt1(kzmain.SDX), cells(5))
    End Sub
End Class
