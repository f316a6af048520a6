Imports System.IO
Imports System.Net

'Descarca un fisier de pe web intr-un fisier local si anunta marimea lui, cat s-a descarcat, sfarsitul sau eroarea
Public Class WebFileDownloader

    Public Event FileDownloadSizeObtained(ByVal iFileSize As Long)
    Public Event AmountDownloadedChanged(ByVal iNewProgress As Long)
    Public Event FileDownloadComplete()
    Public Event FileDownloadFailed(ByVal ex As Exception)

    ''' <summary>
    ''' Events come in this order: the size once, then progress with the running total after each
    ''' chunk of at most 8 KB, then either complete or failed. The return value matches whichever of
    ''' the last two was raised.
    ''' </summary>
    Public Function DownloadFileWithProgress(ByVal URL As String, ByVal Location As String) As Boolean
        Dim FS As FileStream = Nothing
        Try
            Dim wRemote As WebRequest = WebRequest.Create(URL)
            Using wResponse As WebResponse = wRemote.GetResponse()
                ' ContentLength is -1 when the server sends no length, so handlers must not treat
                ' this value as a real size.
                RaiseEvent FileDownloadSizeObtained(wResponse.ContentLength)
                Using wStream As Stream = wResponse.GetResponseStream()
                    FS = New FileStream(Location, FileMode.Create, FileAccess.Write)
                    Dim bBuffer(8191) As Byte
                    Dim iTotal As Long = 0
                    Dim iCitit As Integer = wStream.Read(bBuffer, 0, bBuffer.Length)
                    While iCitit > 0
                        FS.Write(bBuffer, 0, iCitit)
                        iTotal += iCitit
                        RaiseEvent AmountDownloadedChanged(iTotal)
                        iCitit = wStream.Read(bBuffer, 0, bBuffer.Length)
                    End While
                    FS.Close()
                End Using
            End Using
            RaiseEvent FileDownloadComplete()
            Return True
        Catch ex As Exception
            ' FS is still Nothing if the failure happens before the file is created; otherwise the
            ' partly written file is closed but left on disk.
            If FS IsNot Nothing Then FS.Close()
            RaiseEvent FileDownloadFailed(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Each unit is 1024 times the previous one; e.g. 1536 gives 1536 / 1024 = 1.5, shown as "1.50
    ''' KB" with the current culture's decimal separator.
    ''' </summary>
    Public Shared Function FormatFileSize(ByVal Size As Long) As String
        If Size < 1024 Then Return Size & " B"
        If Size < 1048576 Then Return Format(Size / 1024, "0.00") & " KB"
        If Size < 1073741824 Then Return Format(Size / 1048576, "0.00") & " MB"
        Return Format(Size / 1073741824, "0.00") & " GB"
    End Function
End Class
