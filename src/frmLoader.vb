Public Class frmLoader
    ''' <summary>
    ''' Each click opens a new downloader window, each with its own grabit.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoader.Click
        Dim newThreader As New List(Of frmDownloader)
        newThreader.Add(New frmDownloader)
        newThreader(0).Show()

    End Sub
End Class
