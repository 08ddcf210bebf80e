Imports System.Reflection

''' <summary>The dialogs of the first commit: 設定ファイル, ID登録, バージョン, the sizes and ヘルプ.</summary>
Public Class ExistingTests

    ''' <summary>
    ''' Reads one of the program's record files, found by its name under AppDir, as an array of
    ''' lines. The tests compare .REC contents with what they wrote by checking these lines one by
    ''' one.
    ''' </summary>
    Private Shared Function Lines(name As String) As String()
        Return File.ReadAllLines(Path.Combine(AppDir, name))
    End Function

    ''' <summary>
    ''' The saved .enk file must be a header line "701" followed by the first 268 lines of
    ''' KANKYOU.REC, which is 269 lines in all. A second k_f1 then restores an edited copy, and
    ''' KANKYOU.REC must show the edit.
    ''' </summary>
    <Fact>
    Public Sub SettingsFileSavesTheRecordsBehindTheVersionAndRestoresThem()
        Ui.Fresh()
        Dim enk = Path.Combine(AppDir, "save_test.enk")
        ' File.Delete does not throw when the file is absent. Deleting the file first makes sure
        ' the lines read back at 96 are this run's output and not a file left by an earlier run.
        File.Delete(enk)
        kzmain.EnvFlnameW = enk
        Ui.Run(AddressOf kzmain.KanriSet)
        ' What 保存 runs once a file is chosen.
        Dim f As New k_f1
        ' KanSetWrite is a private instance method, so it is found by reflection and invoked with
        ' no arguments on the new form.
        Ui.Run(Sub() f.GetType().GetMethod("KanSetWrite", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing))
        Dim saved = File.ReadAllLines(enk)
        Dim kankyou = Lines("KANKYOU.REC")
        Assert.Equal("701", saved(0))
        Assert.Equal(269, saved.Length)
        ' Skip(1) drops the header, so saved(1) is compared with kankyou(0) and saved(268) with
        ' kankyou(267).
        Assert.Equal(kankyou.Take(268), saved.Skip(1))

        ' Another file restored: KANKYOU.REC takes its records, and the reel is made anew.
        saved(1 + 20) = """別の賞"""
        File.WriteAllLines(enk, saved)
        kzmain.EnvFlnameR = enk
        Ui.OnForm = AddressOf Ui.PressCreate
        Dim g As New k_f1
        Ui.Run(Sub() g.GetType().GetMethod("KanSetRead", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, Nothing))
        Assert.Equal("""別の賞""", Lines("KANKYOU.REC")(20))
    End Sub

    ''' <summary>
    ''' The first k_id is given a wrong ID. The test then expects an entry starting "ＩＤエラー:",
    ''' TESTver still True, and KANRI.REC unchanged. A second k_id with an empty box must leave the
    ''' first record as it was.
    ''' </summary>
    <Fact>
    Public Sub WrongIdIsRefusedAndTheTrialStays()
        Ui.Fresh()
        Ui.Run(Sub()
                   ' Get_WMI runs before SikiSet, and both run before the dialog is created. The
                   ' code shown in TXT1 is then expected to equal kuzisys.DemID.
                   bbwmm.Get_WMI()
                   bbwmm.SikiSet()
               End Sub)
        Dim f As New k_id
        Dim code As String = ""
        Ui.Dialog(f, Sub()
                         code = f.TXT1.Text
                         f.TXT3.Text = "WRONGIDXYZ"
                         f.CmdUpd.PerformClick()
                     End Sub)
        Assert.Equal(kuzisys.DemID, code)
        Assert.Contains(Ui.Seen, Function(s) s.StartsWith("ＩＤエラー:"))
        Assert.True(kzmain.TESTver)
        ' The doubled quotes are VB escapes. The file's two lines are "SampleID" and "", each
        ' including its surrounding double quotes.
        Assert.Equal({"""SampleID""", """"""}, Lines("KANRI.REC"))

        Dim g As New k_id
        Ui.Dialog(g, Sub()
                         g.TXT3.Text = ""
                         g.CmdUpd.PerformClick()
                     End Sub)
        Assert.Equal("""SampleID""", Lines("KANRI.REC")(0))
    End Sub

    ''' <summary>
    ''' TESTver is set before kz_ver is constructed, so TXT1 is filled from the trial state.
    ''' </summary>
    <Fact>
    Public Sub VersionShowsTheTrialText()
        Ui.Fresh()
        kzmain.TESTver = True
        Dim f As New kz_ver
        Dim text As String = ""
        Ui.Dialog(f, Sub() text = f.TXT1.Text)
        Assert.Contains("試用版", text)
    End Sub

    <Fact>
    Public Sub FormSizeDialogSavesSizeAndPlace()
        Ui.Fresh()
        ' The colour &HFF0000 is expected to appear as Color.Blue at 168. That means the value is
        ' read in BGR order, with blue in the high byte.
        kzmain.WakuUse = 1 : kzmain.WakuW = 8 : kzmain.WakuColBase = &HFF0000
        kzmain.DrmItchX = 100 : kzmain.DrmItchY = 100 : kzmain.DrmSizeXW = 400 : kzmain.DrmSizeXH = 300
        Ui.Run(AddressOf kzmain.KanriSet)
        Dim f As New k_tr5
        Dim frame As Integer
        Ui.Dialog(f, Sub()
                         ' On the preview's frame, 3 of 8 pixels wide at 480 / 1280.
                         frame = CType(f.PIC1.Image, Bitmap).GetPixel(35, 100).ToArgb()
                         ' Checking OPD2 is expected to clear FormSizeA. NUM4 and NUM3 give the
                         ' size, NUM5 and NUM6 give the place, and TXT1 gives SlotFormName.
                         f.OPD2.Checked = True
                         f.NUM4.Value = 800
                         f.NUM3.Value = 600
                         f.NUM5.Value = 10
                         f.NUM6.Value = 20
                         f.TXT1.Text = "TEST SCREEN"
                         f.CmdUpd.PerformClick()
                     End Sub)
        Assert.Equal(Color.Blue.ToArgb(), frame)
        ' KanriRead reloads the stored settings, so the asserts below check what CmdUpd saved and
        ' not merely what the dialog left in memory.
        Ui.Run(AddressOf kzmain.KanriRead)
        Assert.False(kzmain.FormSizeA)
        Assert.Equal(800, kzmain.FormSizeX)
        Assert.Equal(600, kzmain.FormSizeY)
        Assert.Equal(10, kzmain.FormPlaceX)
        Assert.Equal(20, kzmain.FormPlaceY)
        Assert.Equal("TEST SCREEN", kzmain.SlotFormName)
        ' Both drum windows open there.
        For Each drum As Form In {New KZ_M5, New KZ_M5_Disp}
            Dim shown As Rectangle
            Ui.Dialog(drum, Sub() shown = drum.Bounds)
            Assert.Equal(New Rectangle(10, 20, 800, 600), shown)
        Next
    End Sub

    ''' <summary>
    ''' DrmSizeXW and DrmSizeXH are changed in kzmain while the dialog is open, before CmdUpd. The
    ''' rebuilt drmwork.bmp must be 300 wide and 200 × 8 = 1600 high.
    ''' </summary>
    <Fact>
    Public Sub DrumSizeDialogRebuildsTheReelAtTheNewSize()
        Ui.Fresh()
        Dim f As New k_tr4
        Ui.OnForm = AddressOf Ui.PressCreate
        Ui.Dialog(f, Sub()
                         kzmain.DrmSizeXW = 300
                         kzmain.DrmSizeXH = 200
                         f.CmdUpd.PerformClick()
                     End Sub)
        Ui.Run(AddressOf kzmain.KanriRead)
        Assert.Equal(300, kzmain.DrmSizeXW)
        Assert.Contains(Ui.Seen, Function(s) s.StartsWith("リールの作成:"))
        ' Using disposes the Bitmap. GDI+ keeps the file locked for as long as a Bitmap loaded
        ' from it is alive, so this frees the file for later tests.
        Using b As New Bitmap(Path.Combine(AppDir, "drmwork.bmp"))
            Assert.Equal(New Size(300, 200 * 8), b.Size)
        End Using
    End Sub

    <Fact>
    Public Sub DrumSizeDialogWithoutTheDrumPictureStaysUsable()
        Ui.Fresh()
        Dim pic = kzmain.PFNM(0)
        ' The first PFNM picture is renamed away for the dialog and moved back in Finally, so
        ' later tests find it even if the dialog throws. Any exception from CmdD is caught into
        ' err so that 221 can assert it stayed Nothing.
        File.Move(pic, pic & ".off")
        Dim err As Exception = Nothing
        Try
            Dim f As New k_tr4
            Ui.Dialog(f, Sub()
                             Try
                                 f.TXT2.Text = ""
                                 f.CmdD.PerformClick()
                             Catch ex As Exception
                                 err = ex
                             End Try
                         End Sub)
        Finally
            File.Move(pic & ".off", pic)
        End Try
        Assert.Null(err)
        Assert.Contains(Ui.Seen, Function(s) s.StartsWith("画像ファイル不備:"))
        Assert.DoesNotContain(Ui.Seen, Function(s) s.StartsWith("LOAD ERR:"))
    End Sub

    ''' <summary>
    ''' Each case pairs a browse button with the box it fills. kztsk.csv is an existing file that is
    ''' not an image, so loading it must report "LOAD ERR:" and the box must not take its path.
    ''' </summary>
    <Theory>
    <InlineData("CmdS1", "TXT1")>
    <InlineData("CmdS2", "TXT2")>
    Public Sub DrumSizeDialogRefusesAFileThatIsNoPicture(button As String, box As String)
        Ui.Fresh()
        Dim bad = Path.Combine(AppDir, "kztsk.csv")
        Dim f As New k_tr4
        Dim err As Exception = Nothing
        Dim name As String = ""
        Ui.OnForm = Sub(d)
                        ' The handler also sees k_tr4 itself, so it returns at once for that form
                        ' and acts only on the file dialog the button opens.
                        If TypeOf d Is k_tr4 Then Return
                        ' Mono's file dialog: the empty box takes the file name.
                        d.Controls.OfType(Of ComboBox).First(Function(c) c.Text = "").Text = bad
                        ' Pressing the dialog's AcceptButton confirms the typed name the same way
                        ' OK would.
                        CType(d.AcceptButton, Button).PerformClick()
                    End Sub
        Ui.Dialog(f, Sub()
                         Try
                             CType(f.Controls(button), Button).PerformClick()
                         Catch ex As Exception
                             err = ex
                         End Try
                         name = f.Controls(box).Text
                     End Sub)
        Assert.Null(err)
        Assert.Contains(Ui.Seen, Function(s) s.StartsWith("LOAD ERR:"))
        Assert.NotEqual(bad, name)
    End Sub

    ''' <summary>
    ''' Both cases remove a picture the dialog uses. True renames the first PFNM2 file, and False
    ''' points the background at a missing png. In each case PIC1 must still end up with an Image.
    ''' </summary>
    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub DrumPlaceDialogOpensWithoutItsPictures(noCheckPicture As Boolean)
        Ui.Fresh()
        Dim pic = kzmain.PFNM2(0)
        ' In a single-line If, every statement after Else up to the end of the line, colons
        ' included, belongs to the Else branch. Both BackGamUse and BackGamFnm are therefore set
        ' only when noCheckPicture is False.
        If noCheckPicture Then File.Move(pic, pic & ".off") Else kzmain.BackGamUse = 2 : kzmain.BackGamFnm = "/tmp/nothere.png"
        Dim drawn As Boolean
        Try
            Dim f As New k_tr43
            Ui.Dialog(f, Sub() drawn = f.PIC1.Image IsNot Nothing)
        Finally
            If noCheckPicture Then File.Move(pic & ".off", pic)
        End Try
        Assert.True(drawn)
    End Sub

    <Fact>
    Public Sub DrumPlaceDialogCornerDragResizesAndSettles()
        Ui.Fresh()
        ' The drum at (100, 100) sized 64 × 64 has its lower right corner at (164, 164). Dragging
        ' it to (204, 204) adds 40, so the width must become 64 + 40 = 104.
        kzmain.DrmSizeCH = True : kzmain.DrmItchX = 100 : kzmain.DrmItchY = 100 : kzmain.DrmSizeXW = 64 : kzmain.DrmSizeXH = 64
        Dim f As New k_tr43
        Dim moves As Integer
        ' OnMouseMove, OnMouseDown and OnMouseUp are protected members of Control. Invoking them
        ' by reflection raises PIC1's mouse events without a real mouse.
        Dim mouse = Sub(name As String, b As MouseButtons, x As Integer, y As Integer) GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.PIC1, {New MouseEventArgs(b, 0, x, y, 0)})
        Ui.Dialog(f, Sub()
                         ' The lower right corner is dragged 40 pixels down and right.
                         mouse("OnMouseMove", MouseButtons.None, 164, 164)
                         mouse("OnMouseDown", MouseButtons.Left, 164, 164)
                         mouse("OnMouseMove", MouseButtons.Left, 204, 204)
                         ' The counter is attached only after the drag. It counts MouseMove events
                         ' raised while messages are pumped for 20 × 50 ms, and at most 2 are
                         ' allowed, so the picture must stop moving once the drag is over.
                         AddHandler f.PIC1.MouseMove, Sub() moves += 1
                         For n = 1 To 20
                             Application.DoEvents()
                             Threading.Thread.Sleep(50)
                         Next
                         mouse("OnMouseUp", MouseButtons.Left, 204, 204)
                     End Sub)
        Assert.InRange(moves, 0, 2)
        Assert.Equal(104, kzmain.DrmSizeXW)
    End Sub

    <Fact>
    Public Sub HelpHandsThePdfToTheInterpreter()
        Ui.Fresh()
        Dim script = Path.Combine(AppDir, "comspec_test.sh")
        Dim args = Path.Combine(AppDir, "comspec_args.txt")
        File.Delete(args)
        ' ComSpec is pointed at this shell script. The script writes each argument it receives,
        ' followed by "|", to comspec_args.txt, and chmod makes it runnable.
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "printf '%s|' ""$@"" > '" & args & "'" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        Environment.SetEnvironmentVariable("ComSpec", script)
        Dim m As New kmenu
        Ui.Run(Sub()
                   m.Show()
                   m.MN801.PerformClick()
                   m.Close()
               End Sub)
        ' The arguments file may be written after the menu click returns. The loop polls up to 50
        ' × 100 ms = 5 s and stops once the file has content.
        For n = 1 To 50
            If File.Exists(args) AndAlso New FileInfo(args).Length > 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' The expected arguments are "/c", "start", an empty argument, and the pdf path joined to
        ' AppDir with a backslash.
        Assert.Equal("/c|start||" & AppDir & "\kzrhlp.pdf|", File.ReadAllText(args))
        Assert.True(File.Exists(Path.Combine(AppDir, "kzrhlp.pdf")))
    End Sub
End Class
