''' <summary>
''' Opens a new, separate downloader window each time the button is clicked.
''' </summary>
Public Class frmLoader
    Private Sub cmdLoader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoader.Click
        Dim downloader As New frmDownloader
        downloader.Show()

    End Sub
End Class
