' Collects image links from one web page and downloads each into a folder, exposing progress
' through properties another thread can poll. A caller sets url and saveDIR, resets min and done,
' then runs getPictures. getPictures sets max to the number of links found, raises min as files
' are handled, and sets done at the end even after a failure. Once set, has404 is never cleared by
' this class.
Imports System.IO
Imports System.Net
Public Class grabit
    Private _min As Integer
    Private _max As Integer
    Private _url As String
    Private _done As Boolean
    Private _saveDIR As String
    Private _404 As Boolean = False
    Property saveDIR() As String
        Get
            Return _saveDIR
        End Get
        Set(ByVal value As String)
            _saveDIR = value
        End Set
    End Property
    WriteOnly Property url As String
        Set(ByVal value As String)
            _url = value
        End Set
    End Property
    Property done() As Boolean
        Get
            Return _done
        End Get
        Set(ByVal value As Boolean)
            _done = value
        End Set
    End Property
    Property max() As Integer
        Get
            Return _max
        End Get
        Set(ByVal value As Integer)
            _max = value
        End Set
    End Property
    ReadOnly Property has404 As Boolean
        Get
            Return _404
        End Get
    End Property
    Property min() As Integer
        Get
            Return _min
        End Get
        Set(ByVal value As Integer)
            _min = value
        End Set
    End Property
    Public Function App_Path() As String
        Return AppDomain.CurrentDomain.BaseDirectory

    End Function
    Sub getPictures()
        _done = False
        Dim Images As New ArrayList
        Dim wc As New WebClient
        Try
            'here we are going to create an Array
            Dim source As String
            source = wc.DownloadString(_url)
            Dim first As Integer = 0
            Dim s As String = ""
            first = InStr(source, "http://images.4chan.org/")
            ' InStr is 1-based and gives 0 when absent, so cutting at first-1 keeps the text from
            ' the link onward. For example, first = 11 drops 10 characters. When first is 0, the
            ' whole text is kept and the loop is skipped.
            source = Microsoft.VisualBasic.Right(source, source.Length - (first - 1))
            Do While first <> 0
                ' A link ends at the next double quote.
                s = Microsoft.VisualBasic.Left(source, (InStr(source, Chr(34)) - 1))
                Images.Add(s)
                ' Removing every copy of the link stops repeated links being added twice and moves
                ' the search forward.
                source = source.Replace(s, "")
                first = InStr(source, "http://images.4chan.org/")
                source = Microsoft.VisualBasic.Right(source, source.Length - (first - 1))
            Loop
            _max = Images.Count
            'the above is getting all of the images and building an Array of them'
            'at this point we have a larg array of images, sometimes the array might combine images with thumbnails'
            For i = 0 To Images.Count - 1
                Dim filename As String = String.Empty
                Try
                    filename = CStr(Images.Item(i)).Substring(CStr(Images.Item(i)).LastIndexOf("/") + 1)
                    ' Replacing "//" collapses the doubled slash left when saveDIR already ends in
                    ' one. Files already present are skipped but still counted.
                    If File.Exists(Replace(_saveDIR & "/" & filename, "//", "/")) = False Then
                        wc.DownloadFile(CStr(Images.Item(i)), Replace(_saveDIR & "/" & filename, "//", "/"))
                    End If
                    ' A failed file leaves min unchanged and the loop moves on.
                    _min = i + 1
                Catch ex As Exception
                    Console.WriteLine("Error accessing " & CStr(Images.Item(i)) & " - " & ex.Message)
                End Try
            Next
        Catch ex As Exception
            ' Only a failure to fetch the page reaches here. A 404 in the error text sets has404.
            If InStr(ex.ToString, "404") > 0 Then
                MsgBox("This thread is gone.")
                _404 = True
            Else
                MsgBox(ex.ToString)
            End If

        Finally
            Images.Clear()
            Images = Nothing
            wc.Dispose()
        End Try
        _done = True

    End Sub
End Class
