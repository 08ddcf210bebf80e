Imports System.Reflection

''' <summary>The dialogs of the first commit: 設定ファイル, ID登録, バージョン, the sizes and ヘルプ.</summary>
Public Class ExistingTests

    Private Shared Function Lines(name As String) As String()
        Return File.ReadAllLines(Path.Combine(AppDir, name))
    End Function

    <Fact>
    Public Sub SettingsFileSavesTheRecordsBehindTheVersionAndRestoresThem()
        Ui.Fresh()
        Dim enk = Path.Combine(AppDir, "save_test.enk")
        File.Delete(enk)
        kzmain.EnvFlnameW = enk
        Ui.Run(AddressOf kzmain.KanriSet)
        ' What 保存 runs once a file is chosen.
        Dim f As New k_f1
        Ui.Run(Sub() f.GetType().GetMethod("KanSetWrite", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing))
        Dim saved = File.ReadAllLines(enk)
        Dim kankyou = Lines("KANKYOU.REC")
        Assert.Equal("701", saved(0))
        Assert.Equal(269, saved.Length)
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

    <Fact>
    Public Sub WrongIdIsRefusedAndTheTrialStays()
        Ui.Fresh()
        Ui.Run(Sub()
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
        Assert.Equal({"""SampleID""", """"""}, Lines("KANRI.REC"))

        Dim g As New k_id
        Ui.Dialog(g, Sub()
                         g.TXT3.Text = ""
                         g.CmdUpd.PerformClick()
                     End Sub)
        Assert.Equal("""SampleID""", Lines("KANRI.REC")(0))
    End Sub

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
        Dim f As New k_tr5
        Ui.Dialog(f, Sub()
                         f.OPD2.Checked = True
                         f.NUM4.Value = 800
                         f.NUM3.Value = 600
                         f.NUM5.Value = 10
                         f.NUM6.Value = 20
                         f.TXT1.Text = "TEST SCREEN"
                         f.CmdUpd.PerformClick()
                     End Sub)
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
        Using b As New Bitmap(Path.Combine(AppDir, "drmwork.bmp"))
            Assert.Equal(New Size(300, 200 * 8), b.Size)
        End Using
    End Sub

    <Fact>
    Public Sub HelpHandsThePdfToTheInterpreter()
        Ui.Fresh()
        Dim script = Path.Combine(AppDir, "comspec_test.sh")
        Dim args = Path.Combine(AppDir, "comspec_args.txt")
        File.Delete(args)
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "printf '%s|' ""$@"" > '" & args & "'" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        Environment.SetEnvironmentVariable("ComSpec", script)
        Dim m As New kmenu
        Ui.Run(Sub()
                   m.Show()
                   m.MN801.PerformClick()
                   m.Close()
               End Sub)
        For n = 1 To 50
            If File.Exists(args) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal("/c|start||" & AppDir & "\kzrhlp.pdf|", File.ReadAllText(args))
        Assert.True(File.Exists(Path.Combine(AppDir, "kzrhlp.pdf")))
    End Sub
End Class
