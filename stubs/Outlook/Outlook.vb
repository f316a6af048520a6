' Stand-in for Microsoft.Office.Interop.Outlook (Outlook's interop assembly), which can't be had here.
' It holds only the members ixmeLia calls (frmEMail): Application.CreateItem, MailItem (To, Subject, Body,
' Attachments.Add, Send). Send delivers nothing: it writes the message into the outbox folder that the
' setting "OutlookOutbox" of the program's .config names (relative to the program's folder; "Outbox" when unset),
' one folder per message, holding mesaj.txt (To, Subject, a blank line, the body) and a copy of each attachment.
Imports System.Configuration
Imports System.IO

Public Enum OlItemType
    olMailItem = 0
End Enum

Public Class Application

    Public Function CreateItem(ByVal ItemType As OlItemType) As Object
        Return New MailItem()
    End Function

End Class

Public Class MailItem

    Public Property [To] As String = ""
    Public Property Subject As String = ""
    Public Property Body As String = ""
    Public ReadOnly Property Attachments As New Attachments()

    Public Sub Send()
        Dim sOutbox As String = ConfigurationManager.AppSettings("OutlookOutbox")
        If String.IsNullOrEmpty(sOutbox) Then sOutbox = "Outbox"
        sOutbox = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, sOutbox)

        Dim sFolder As String = Path.Combine(sOutbox, Now.ToString("yyyyMMdd-HHmmss-fff"))
        Dim n As Integer = 1
        While Directory.Exists(sFolder)
            n += 1
            sFolder = Path.Combine(sOutbox, Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & n)
        End While
        Directory.CreateDirectory(sFolder)

        File.WriteAllText(Path.Combine(sFolder, "mesaj.txt"), "To: " & [To] & vbCrLf & "Subject: " & Subject & vbCrLf & vbCrLf & Body)
        For Each a As Attachment In Attachments.Items
            File.WriteAllBytes(Path.Combine(sFolder, a.FileName), a.Content)
        Next
    End Sub

End Class

Public Class Attachments

    Friend ReadOnly Items As New List(Of Attachment)

    ' Outlook reads the file when it is attached, so the file may go away before the message is sent.
    Public Function Add(ByVal Source As Object) As Attachment
        Dim a As New Attachment(Path.GetFileName(CStr(Source)), File.ReadAllBytes(CStr(Source)))
        Items.Add(a)
        Return a
    End Function

End Class

Public Class Attachment

    Public ReadOnly Property FileName As String
    Friend ReadOnly Content As Byte()

    Friend Sub New(ByVal sFileName As String, ByVal bContent As Byte())
        FileName = sFileName
        Content = bContent
    End Sub

End Class
