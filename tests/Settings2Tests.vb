''' <summary>設定２: 背景T, 背景G and 動作.</summary>
Public Class Settings2Tests

    ''' <summary>
    ''' The dialog's CmdUpd saves the colour and font picked on LBP, and KanriRead loads the saved
    ''' settings back, so each assertion checks what was stored rather than what is still on the
    ''' form.
    ''' </summary>
    <Fact>
    Public Sub TextDialogSavesColoursAndFont()
        Ui.Fresh()
        Dim f As New kzd301_gam
        Dim before As Color
        Ui.Dialog(f, Sub()
                         before = f.LBP.BackColor
                         f.LBP.BackColor = Color.FromArgb(0, 0, 255)
                         f.LBP.ForeColor = Color.FromArgb(255, 255, 0)
                         f.LBP.Font = New Font(FontFamily.GenericSerif, 48, FontStyle.Regular)
                         f.CmdUpd.PerformClick()
                     End Sub)
        Ui.Run(AddressOf kzmain.KanriRead)
        ' FromWin32 reads &H408000 in Win32 order (blue, green, red), giving red 0, green &H80 and
        ' blue &H40 as the colour LBP shows before any change.
        Assert.Equal(ColorTranslator.FromWin32(&H408000).ToArgb(), before.ToArgb())
        ' C7_Win1 holds the colour in Win32 order: blue 255 from FromArgb(0, 0, 255) becomes the
        ' high byte, so the stored value is &HFF0000.
        Assert.Equal(&HFF0000, CInt(kzmain.C7_Win1))
        ' Yellow, FromArgb(255, 255, 0), has red and green set and no blue, so in Win32 order it
        ' becomes &H00FFFF.
        Assert.Equal(&HFFFF, CInt(kzmain.C7_Win2))
        Assert.Equal(FontFamily.GenericSerif.Name, kzmain.C7_Win_Name)
        Assert.False(kzmain.C7_Win_Bold)
    End Sub

    ''' <summary>
    ''' CHK1 is saved as ATAGAMuse, and the grid's third column is saved into PFNM by row.
    ''' </summary>
    <Fact>
    Public Sub PictureDialogSavesTheSwitchAndThePictures()
        Ui.Fresh()
        Dim f As New kkk_gamset3
        Ui.Dialog(f, Sub()
                         f.CHK1.Checked = True
                         f.DGV1.Rows(2).Cells(2).Value = "/tmp/third.png"
                         f.CmdUpd.PerformClick()
                     End Sub)
        Ui.Run(AddressOf kzmain.KanriRead)
        Assert.True(kzmain.ATAGAMuse)
        Assert.Equal("/tmp/third.png", kzmain.PFNM(2))
        ' Row 0 was not edited, so PFNM(0) keeps the picture that Fresh's settings give it.
        Assert.EndsWith("sample1.bmp", kzmain.PFNM(0))
    End Sub

    <Fact>
    Public Sub MotionDialogSavesTheBarsAndFactors()
        Ui.Fresh()
        Dim f As New kze504_frs
        Dim label As String = ""
        Ui.Dialog(f, Sub()
                         f.TR1.Value = 33
                         f.TR12.Value = 8
                         ' LBN1 is read right after TR1 changes, so the label must follow the bar
                         ' without a press of CmdUpd.
                         label = f.LBN1.Text
                         f.NUM9.Value = 4
                         f.NUMH.Value = 2
                         f.CmdUpd.PerformClick()
                     End Sub)
        Ui.Run(AddressOf kzmain.KanriRead)
        Assert.Equal("33", label)
        ' The saved values map as TR1 to GInt5, TR12 to GReach8, NUM9 to DINT9 and NUMH to
        ' SPEED_H.
        Assert.Equal(33, kzmain.GInt5)
        Assert.Equal(8, kzmain.GReach8)
        Assert.Equal(4, kzmain.DINT9)
        Assert.Equal(2, kzmain.SPEED_H)
    End Sub

    <Fact>
    Public Sub MotionTryOpensTheDrumInItsTestUntilAKey()
        Ui.Fresh()
        Dim f As New kze504_frs
        ' KZ_M5 waits for a key, so the handler calls its non-public KZ_M5_KeyDown by reflection
        ' with the A key as soon as the form is up.
        Ui.OnForm = Sub(d) If TypeOf d Is KZ_M5 Then d.GetType().GetMethod("KZ_M5_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(d, {d, New KeyEventArgs(Keys.A)})
        Ui.Dialog(f, Sub()
                         f.TR2.Value = 5
                         f.CmdT2.PerformClick()
                     End Sub)
        ' CmdT2 passes TR2's value into TstGreach5. Once the key has closed the test form,
        ' GamSpTst and FlgTst52 are both false again.
        Assert.Equal(5, kzmain.TstGreach5)
        Assert.Contains("KZ_M5", Ui.Seen)
        Assert.False(kzmain.GamSpTst)
        Assert.False(kzmain.FlgTst52)
    End Sub

    <Fact>
    Public Sub MotionAutomaticFillsTheBars()
        Ui.Fresh()
        ' A drum wider than high: the upright runs are measured on its height.
        kzmain.DrmSizeCH = True : kzmain.DrmSizeXW = 400 : kzmain.DrmSizeXH = 40
        ' KanriSet writes the drum size to KANKYOU.REC before the dialog opens.
        Ui.Run(AddressOf kzmain.KanriSet)
        Dim bars As New List(Of Integer)
        Ui.Run(Sub()
                   ' The dialog is the My.Forms default instance, not a new one, and it is shown
                   ' and closed from inside its own loop.
                   Dim d = KUZIRA.My.MyProject.Forms.kze504_frs
                   AddHandler d.Shown, Sub() Ui.Later(Sub()
                                                          ' TR1 is set to 0 first, so the later check that
                                                          ' bars(0) is at least 12 proves that CmdAuto set it.
                                                          d.TR1.Value = 0
                                                          d.CmdAuto.PerformClick()
                                                          bars.AddRange({d.TR1.Value, d.TR2.Value, d.TR10.Value})
                                                          d.Close()
                                                      End Sub)
                   d.ShowDialog()
               End Sub)
        ' After the automatic setting, TR1, TR2 and TR10 match GInt5, GReach5 and GInt7 in that
        ' order.
        Assert.Equal(kzmain.GInt5, bars(0))
        Assert.Equal(kzmain.GReach5, bars(1))
        Assert.Equal(kzmain.GInt7, bars(2))
        Assert.True(bars(0) >= 12)
        Assert.Contains(Ui.Seen, Function(s) s.StartsWith("自動設定:"))
    End Sub
End Class
