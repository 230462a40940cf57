Namespace My
    ' The program's start: the compiler supplies the rest of MyApplication and its Sub Main.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ImageGrabber.frmLoader
        End Sub
    End Class
End Namespace
