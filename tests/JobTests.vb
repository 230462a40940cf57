''' <summary>The program's jobs, through its windows as the program makes them.</summary>
Public Class JobTests
    <Fact>
    Sub NewThreadOpensADownloaderWindowEachClick()
        Dim loader As New frmLoader
        loader.Show()
        ' Counting the open downloaders first lets Skip keep only the windows these two clicks
        ' add.
        Dim before As Integer = Application.OpenForms.OfType(Of frmDownloader).Count
        loader.cmdLoader.PerformClick()
        loader.cmdLoader.PerformClick()
        Dim opened As frmDownloader() = Application.OpenForms.OfType(Of frmDownloader).Skip(before).ToArray()
        Assert.Equal(2, opened.Length)
        For Each window As frmDownloader In opened
            ' Each new window starts with the program's base directory as its folder, before any
            ' folder is chosen.
            Assert.Equal(AppDomain.CurrentDomain.BaseDirectory, window.lblDIR.Text)
            window.Close()
        Next
        loader.Close()
    End Sub

    <Fact>
    Sub TheChosenDownloadFolderShows()
        Dim folder As String = NewFolder()
        Using window As frmDownloader = Downloader(folder)
            Assert.Equal(folder, window.lblDIR.Text)
        End Using
    End Sub

    <Fact>
    Sub GoSavesEachLinkedImageOnceIntoTheFolder()
        Dim folder As String = NewFolder()
        Using window As frmDownloader = Downloader(folder)
            window.txtStart.Text = Thread("go", "a.png", "b.png", "a.png")
            window.cmdGO.PerformClick()
            ' The button is disabled as soon as the job starts and must be enabled again once the
            ' status reads Done.
            Assert.False(window.cmdGO.Enabled)
            Assert.True(PumpUntil(Function() window.lblStatus.Text = "Done!"))
            Assert.Equal({"a.png=a.png", "b.png=b.png"}, Saved(folder))
            Assert.True(window.cmdGO.Enabled)
        End Using
    End Sub

    <Fact>
    Sub TheRecheckFetchesAnImageAddedLaterAndNotOneOnDisk()
        Dim folder As String = NewFolder()
        Using window As frmDownloader = Downloader(folder, "1")
            window.txtStart.Text = Thread("recheck", "a.png")
            window.cmdGO.PerformClick()
            Assert.True(PumpUntil(Function() window.lblStatus.Text = "Done!"))
            ' Overwriting a.png with other text means a later download of it would show, so its
            ' content proves the recheck skipped it.
            File.WriteAllText(Path.Combine(folder, "a.png"), "kept")
            ' Serving the same thread name again rewrites its page, now linking b.png as well.
            Thread("recheck", "a.png", "b.png")
            ' With one second between checks, waiting for b.png and an enabled button covers the
            ' next recheck finishing.
            Assert.True(PumpUntil(Function() File.Exists(Path.Combine(folder, "b.png")) AndAlso window.cmdGO.Enabled))
            Assert.Equal({"a.png=kept", "b.png=b.png"}, Saved(folder))
        End Using
        ' With no number of seconds above zero to wait, the run ends and nothing is checked again.
        For Each seconds As String In {"", "0"}
            Using window As frmDownloader = Downloader(NewFolder(), seconds)
                window.txtStart.Text = Thread("recheck", "a.png")
                window.cmdGO.PerformClick()
                Assert.True(PumpUntil(Function() window.lblStatus.Text = "Done!" AndAlso window.cmdGO.Enabled))
                Assert.False(window.tmChecker.Enabled)
            End Using
        Next
    End Sub

    <Fact>
    Sub AThreadThatIsGoneIsToldAndNotChecked()
        Dim folder As String = NewFolder()
        Using window As frmDownloader = Downloader(folder, "1")
            window.txtStart.Text = "http://boards.example/b/res/gone.html"
            window.cmdGO.PerformClick()
            ' The page for gone.html was never served, so the server answers 404 and the program
            ' says so in a message box.
            Assert.Equal("This thread is gone.", AnswerMessageBox())
            Assert.True(PumpUntil(Function() window.lblStatus.Text = "Done!"))
            ' Were the thread checked again now, it would find this image.
            Thread("gone", "a.png")
            ' Three seconds span several one-second intervals, so no file appearing shows that no
            ' recheck ran.
            Assert.False(PumpUntil(Function() Directory.GetFiles(folder).Length > 0, 3))
        End Using
    End Sub
End Class
