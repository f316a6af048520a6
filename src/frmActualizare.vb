''' <summary>
''' Shows the version of the assembly containing this form next to the latest version information
''' read from the update server, and installs updates into a folder the user picks. On load and on
''' Button2, GetLastVersion reads a remote text file: its first line goes to Label4 and the
''' remaining lines go to TextBox1. Button3 reads a list of script names, downloads each script into
''' the chosen folder, runs it against the configured SQL Server database through
''' ExecutaScriptUpdate and deletes it. It then starts a progress-reporting download of the
''' executable. The WebFileDownloader events drive the progress bar and restore the buttons that
''' Button3 hid or disabled, while sDirectorDest carries the chosen folder across all these steps.
''' </summary>
Public Class frmActualizare
    Private Sub frmActualizare_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposes the form whenever it closes, whether through Button1 or the window's own close
        ' box.
        Me.Dispose()
    End Sub

    Private Sub frmActualizare_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim s_version As Version = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version
        Label3.Text = CStr(s_version.Major) & "." & CStr(s_version.Minor) & "." & CStr(s_version.Build) & "." & CStr(s_version.Revision)

        ' Fetches the server's latest version at once so both versions appear together.
        GetLastVersion()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        GetLastVersion()
    End Sub

#Region "Make It Happen"
    ''' <summary>
    ''' Folder chosen in Button3. Each local path is this folder with trailing backslashes trimmed,
    ''' joined to GetFileNameFromURL's result, which begins with a backslash.
    ''' </summary>
    Private sDirectorDest As String = ""
    ''' <summary>
    ''' WithEvents lets the Handles clauses below receive this downloader's events, and each
    ''' executable download assigns a new instance.
    ''' </summary>
    Dim WithEvents _Downloader As WebFileDownloader

#End Region

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Cancelling the dialog ends the update before any network request.
        If dlgFolderBrowse.ShowDialog(Me) <> DialogResult.Cancel Then
            sDirectorDest = dlgFolderBrowse.SelectedPath
        Else
            Exit Sub
        End If

        Dim sBaseURL As String = "http://www.updates.example/download/lista_update.txt"
        Dim arr As New ArrayList
        Dim i As Integer
        Try
            Dim request As System.Net.HttpWebRequest = DirectCast( _
                System.Net.WebRequest.Create(sBaseURL), System.Net.HttpWebRequest)
            Dim response As System.Net.HttpWebResponse = DirectCast( _
                request.GetResponse(), System.Net.HttpWebResponse)
            Using sr As New System.IO.StreamReader(response.GetResponseStream())
                ' Each line of the list names one file under the download folder. If reading
                ' fails, the error is only shown, and the loop below works on whatever lines were
                ' read, possibly none.
                Do While Not sr.Peek() < 0
                    arr.Add(sr.ReadLine())
                Loop
                ' Cleanup
                sr.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Dim sFisiere As String() = CType(arr.ToArray(GetType(String)), String())

        For i = 0 To sFisiere.Length - 1
            sBaseURL = "http://www.updates.example/download/" & sFisiere(i)

            Try
                Dim request As System.Net.HttpWebRequest = DirectCast( _
                    System.Net.WebRequest.Create(sBaseURL), System.Net.HttpWebRequest)
                Dim response As System.Net.HttpWebResponse = DirectCast( _
                    request.GetResponse(), System.Net.HttpWebResponse)
                Using sr As New System.IO.StreamReader(response.GetResponseStream())
                    ' For example, folder "C:\Upd\" and script "a.sql" give "C:\Upd" & "\a.sql" =
                    ' "C:\Upd\a.sql". An existing file with that name is overwritten.
                    Using sw As New System.IO.StreamWriter(sDirectorDest.TrimEnd("\"c) & GetFileNameFromURL(sBaseURL))
                        Dim sLine As String
                        Do
                            sLine = sr.ReadLine()
                            ' Write to file
                            If sLine IsNot Nothing Then sw.WriteLine(sLine)
                        Loop Until sLine Is Nothing
                        ' Cleanup
                        sr.Close()
                        sw.Close()
                    End Using
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                ' A failed download skips running and deleting that script and moves on to the
                ' next one.
                Continue For
            End Try

            ' A script runs only after its file has been fully written and closed. The file is
            ' then deleted whatever the result, because ExecutaScriptUpdate catches its own
            ' errors.
            ExecutaScriptUpdate(sDirectorDest.TrimEnd("\"c) & GetFileNameFromURL(sBaseURL))
            ' deleting .sql file after processing it
            System.IO.File.Delete(sDirectorDest.TrimEnd("\"c) & GetFileNameFromURL(sBaseURL))
        Next

        sBaseURL = "http://www.updates.example/download/pelvoDor PRO.exe"
        Try
            ' Button1 and Button2 are hidden and Button3 is disabled during the download. The
            ' Complete and Failed handlers, or the Catch below, restore them.
            lblProgress.Visible = True
            ProgBar.Visible = True
            Button2.Visible = False
            Button1.Visible = False
            Button3.Enabled = False

            _Downloader = New WebFileDownloader()
            _Downloader.DownloadFileWithProgress(sBaseURL, sDirectorDest.TrimEnd("\"c) & GetFileNameFromURL(sBaseURL))
        Catch ex As Exception
            lblProgress.Visible = False
            ProgBar.Visible = False
            Button2.Visible = True
            Button1.Visible = True
            Button3.Enabled = True
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        End Try
    End Sub

#Region "Downloader events"
    Private Function GetFileNameFromURL(ByVal URL As String) As String
        ' A URL without any slash gives an empty name, so the path would be the bare folder.
        If URL.IndexOf("/"c) = -1 Then Return String.Empty
        ' Returns the last segment with a leading backslash, so ".../download/x.sql" gives
        ' "\x.sql".
        Return "\" & URL.Substring(URL.LastIndexOf("/"c) + 1)
    End Function

    Private Sub _Downloader_FileDownloadSizeObtained(ByVal iFileSize As Long) Handles _Downloader.FileDownloadSizeObtained
        ProgBar.Value = 0
        ' The bar range is an Integer, so CInt throws for sizes above Integer.MaxValue.
        ProgBar.Maximum = CInt(iFileSize)
    End Sub

    Private Sub _Downloader_FileDownloadComplete() Handles _Downloader.FileDownloadComplete
        ProgBar.Value = ProgBar.Maximum
        MsgBox("Fişierul a fost descărcat cu succes!" & vbCrLf & "Închideţi pelvoDor PRO şi înlocuiţi executabilul aplicaţiei cu cel descărcat!", MsgBoxStyle.Information, "pelvoDor PRO")
        lblProgress.Visible = False
        ProgBar.Visible = False
        Button2.Visible = True
        Button1.Visible = True
        Button3.Enabled = True
    End Sub

    Private Sub _Downloader_FileDownloadFailed(ByVal ex As System.Exception) Handles _Downloader.FileDownloadFailed
        MsgBox("A apărut o eroare în timpul descărcării: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        lblProgress.Visible = False
        ProgBar.Visible = False
        Button2.Visible = True
        Button1.Visible = True
        Button3.Enabled = True
    End Sub

    Private Sub _Downloader_AmountDownloadedChanged(ByVal iNewProgress As Long) Handles _Downloader.AmountDownloadedChanged
        ProgBar.Value = CInt(iNewProgress)
        ' Shows the bytes received so far against the total, both formatted by
        ' WebFileDownloader.FormatFileSize.
        lblProgress.Text = WebFileDownloader.FormatFileSize(iNewProgress) & " / " & WebFileDownloader.FormatFileSize(ProgBar.Maximum)
        ' Processes pending window messages so the bar and label repaint between progress events.
        System.Windows.Forms.Application.DoEvents()
    End Sub
#End Region

    Private Sub GetLastVersion()
        Dim r As System.Net.HttpWebResponse = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim req As System.Net.HttpWebRequest
            req = CType(System.Net.WebRequest.Create("http://www.updates.example/download/ixmeLia.txt"), Net.HttpWebRequest)
            r = CType(req.GetResponse, Net.HttpWebResponse)
            Dim reader As New System.IO.StreamReader(r.GetResponseStream())
            ' The first line is the latest version, and the lines after it become the notes.
            Dim line As String = reader.ReadLine
            Dim s As String = ""
            Label4.Text = line
            ' The final Nothing read still appends a vbCrLf, so the lines "2.0","a","b" produce
            ' "a" & vbCrLf & "b" & vbCrLf & vbCrLf.
            While Not (line Is Nothing)
                line = reader.ReadLine
                s = s & line & vbCrLf
            End While
            TextBox1.Text = s
            reader.Close()
            reader = Nothing
            req = Nothing
            Me.Cursor = Cursors.Arrow
        Catch
            Me.Cursor = Cursors.Arrow
            MsgBox("A apărut o eroare în timpul conectării!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            ' Closing the response here releases it even when reading fails.
            If r IsNot Nothing Then r.Close()
        End Try
    End Sub

    Private Sub ExecutaScriptUpdate(ByVal sFisier As String)
        Dim strProviderString As String = My.Settings.pelvoDorConnectionString

        Dim MyCommand As New SqlClient.SqlCommand
        Dim sr As System.IO.StreamReader = Nothing

        Me.Cursor = Cursors.WaitCursor
        Dim Conn As New SqlClient.SqlConnection(strProviderString)
        Try
            Conn.Open()
            MyCommand.Connection = Conn
            MyCommand.CommandType = CommandType.Text
            sr = New System.IO.StreamReader(sFisier)
            ' The entire file is sent as one command text and executed in a single call.
            MyCommand.CommandText = sr.ReadToEnd
            MyCommand.ExecuteNonQuery()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            ' Messages starting with "There is already an object named" are not shown, so
            ' rerunning a script that creates existing objects stays silent. The phrase is exactly
            ' 32 characters, matching Mid's length.
            If Mid(ex.Message, 1, 32) <> "There is already an object named" Then
                MsgBox("Eroare (ExecutaScriptUpdate): " & ex.Source & ": " & ex.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
            End If
        Finally
            ' Closes the reader, the connection and the command on both the success and failure
            ' paths.
            If sr IsNot Nothing Then sr.Close()
            Conn.Close()
            Conn.Dispose()
            MyCommand.Dispose()
        End Try
    End Sub
End Class
