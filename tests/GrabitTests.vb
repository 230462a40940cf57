Public Class GrabitTests
    <Fact>
    Sub RepeatsAreCollectedOnceFilesOnDiskAndFailedLinksAreSkipped()
        Dim folder As String = NewFolder()
        Dim url As String = Thread("rules", "a.png", "b.png", "a.png", "missing.png", "c.png")
        File.Delete(Path.Combine(Site, "b/src/missing.png"))
        File.WriteAllText(Path.Combine(folder, "b.png"), "kept")
        Dim grab As New grabit
        grab.url = url
        grab.saveDIR = folder
        grab.getPictures()
        ' Five links with a.png twice give 4, so the repeat counts once.
        Assert.Equal(4, grab.max)
        Assert.Equal({"a.png=a.png", "b.png=kept", "c.png=c.png"}, Saved(folder))
        Assert.False(grab.has404)
        Assert.True(grab.done)
    End Sub
End Class
