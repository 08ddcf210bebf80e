Public Class StartTests
    <Fact>
    Public Sub FirstStartWritesSettingsAndTheReel()
        Ui.Fresh()
        Assert.True(File.Exists(Path.Combine(AppDir, "drmwork.bmp")))
        Assert.Equal(6, kzmain.Kind)
        Assert.Equal(30, kzmain.Zansuu)
        Assert.True(kzmain.Gamupd5)
    End Sub
End Class
