Imports System.Threading

Public Class frmDownloader
    Dim threader As Thread
    Dim _gurl As String
    Dim grab As New grabit
    Dim _gDIR As String
    Dim lastMin As Integer = 0
    Private Sub cmdGO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGO.Click
        launcher()
    End Sub

    ''' <summary>
    ''' Each tick reads the progress of grab. lastMin keeps the last count seen, so the bar moves
    ''' by as many files as grab.min has changed.
    ''' </summary>
    Private Sub tmProgress_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmProgress.Tick
        If grab.done = False Then
            ' While min is zero no file has finished yet, so Maximum is set again here to pick up
            ' max once the page scan has set it.
            If grab.min = 0 Then
                prgStatus.Maximum = grab.max
                lblStatus.Text = "Searching for images please wait..."
            Else
                lblStatus.Text = grab.min & " of " & grab.max & " downloaded."
                If lastMin <> grab.min Then
                    prgStatus.Increment(grab.min - lastMin)
                    lastMin = grab.min
                End If

            End If
        Else
            ' Reset so the progress of the next run starts counting from zero.
            lastMin = 0
            lblStatus.Text = "Done!"
            tmProgress.Stop()
            cmdGO.Enabled = True
            threader.Abort()

            ' A thread that is gone is not checked again; nor is any while txtChecker holds no number
            ' of seconds above zero.
            If chkChecker.Checked AndAlso Not grab.has404 AndAlso IsNumeric(txtChecker.Text) AndAlso CInt(txtChecker.Text) > 0 Then
                ' txtChecker is in seconds and Interval is in milliseconds, so 60 becomes 60000.
                tmChecker.Interval = CInt(txtChecker.Text) * 1000
                tmChecker.Start()
            End If
        End If


    End Sub
    Public Function App_Path() As String
        Return AppDomain.CurrentDomain.BaseDirectory
    End Function
    ''' <summary>
    ''' Downloads go to the program's own folder until the user picks another.
    ''' </summary>
    Private Sub frmDownloader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblDIR.Text = App_Path()
        _gDIR = App_Path()
    End Sub

    Private Sub cmdDIR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDIR.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            lblDIR.Text = FolderBrowserDialog1.SelectedPath
            _gDIR = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Starts one run of grab for the URL in txtStart and the chosen folder. The recheck timer
    ''' waits while the run goes; the tick starts it again when the run is done.
    ''' </summary>
    Private Sub launcher()
        tmChecker.Stop()
        grab.url = txtStart.Text
        grab.saveDIR = _gDIR
        grab.min = 0
        grab.done = False
        prgStatus.Value = 0
        cmdGO.Enabled = False
        threader = New Thread(AddressOf grab.getPictures)
        threader.Start()
        tmProgress.Start()
    End Sub

    Private Sub tmChecker_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmChecker.Tick
        launcher()
    End Sub
End Class
