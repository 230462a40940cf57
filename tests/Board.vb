' The forms and the proxy are shared by the whole run, so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Threads served by the stand-in board server, which the program reaches as its proxy, and what
''' the tests do at the program's windows.
''' </summary>
Module Board
    ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "ImageGrabber.Tests-" & Guid.NewGuid().ToString("N"))
    Friend ReadOnly Site As String = Directory.CreateDirectory(Path.Combine(Root, "site")).FullName
    ReadOnly Server As New BoardServer.BoardServer(Site, 0)

    Sub New()
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", Server.Port)
    End Sub

    ''' <summary>Serves a thread page that links the images, each served with its name as content.</summary>
    Function Thread(ByVal name As String, ByVal ParamArray images As String()) As String
        Directory.CreateDirectory(Path.Combine(Site, "b/src"))
        Directory.CreateDirectory(Path.Combine(Site, "b/res"))
        Dim page As String = ""
        For Each image As String In images
            File.WriteAllText(Path.Combine(Site, "b/src/" & image), image)
            page &= "<a href=""http://images.4chan.org/b/src/" & image & """>" & image & "</a>" & vbLf
        Next
        File.WriteAllText(Path.Combine(Site, "b/res/" & name & ".html"), page)
        Return "http://boards.example/b/res/" & name & ".html"
    End Function

    Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Root, Guid.NewGuid().ToString("N"))).FullName
    End Function

    Function Saved(ByVal folder As String) As String()
        Return Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f) & "=" & File.ReadAllText(f)).OrderBy(Function(s) s).ToArray()
    End Function

    ''' <summary>Pumps the window messages until the condition holds; False when it never does.</summary>
    Function PumpUntil(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > deadline Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>Picks the folder in the window's folder dialog, as a user does with OK.</summary>
    Sub ChooseFolder(ByVal window As frmDownloader, ByVal folder As String)
        window.FolderBrowserDialog1.SelectedPath = folder
        Dim accept As New Timer With {.Interval = 100}
        AddHandler accept.Tick, Sub()
                                    Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = "Browse For Folder")
                                    If dialog IsNot Nothing Then
                                        accept.Stop()
                                        dialog.AcceptButton.PerformClick()
                                    End If
                                End Sub
        accept.Start()
        window.cmdDIR.PerformClick()
    End Sub

    ''' <summary>A downloader window shown, with the folder chosen and, when given, the recheck ticked.</summary>
    Function Downloader(ByVal folder As String, Optional ByVal recheckSeconds As String = Nothing) As frmDownloader
        Dim window As New frmDownloader
        window.Show()
        ChooseFolder(window, folder)
        If recheckSeconds IsNot Nothing Then
            window.chkChecker.Checked = True
            window.txtChecker.Text = recheckSeconds
        End If
        Return window
    End Function

    ''' <summary>Waits for a message box, reads its text and clicks OK. The box is Mono's own form.</summary>
    Function AnswerMessageBox() As String
        Dim box As Form = Nothing
        Assert.True(PumpUntil(Function()
                                  box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                                  Return box IsNot Nothing
                              End Function))
        Dim text As Object = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
        box.Invoke(Sub() box.AcceptButton.PerformClick())
        Return CStr(text)
    End Function
End Module
