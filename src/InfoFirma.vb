' Reads settings of the company marked active from the Firme table, each function opening its own
' connection, running one scalar query and closing it in Finally. While a query runs, frmMain
' shows a wait cursor. On any exception the cursor is restored, a message box reports the error
' and a fallback is returned: an empty string, False or Nothing.
Option Explicit On

Imports System.IO
Imports System.Data.SqlClient

Module InfoFirma

    Public Function Get_InfoFirma(ByVal sInfoFirma As String) As String

        Dim sConnection As String = My.Settings.pelvoDorConnectionString
        Dim sqlcon As SqlConnection
        Dim sqlcom As SqlCommand = New SqlCommand

        frmMain.Cursor = Cursors.WaitCursor

        sqlcon = New SqlConnection(sConnection)
        Try
            sqlcon.Open()
            sqlcom = sqlcon.CreateCommand
            ' The column name is pasted into the SQL text, so callers must pass an existing Firme
            ' column; ExecuteScalar yields the first row's value.
            sqlcom.CommandText = "SELECT " & sInfoFirma & " FROM Firme WHERE Activ = 1"

            Dim bNUllDB As Object = sqlcom.ExecuteScalar
            ' With no active row, ExecuteScalar returns Nothing rather than DBNull, so this branch
            ' runs and the function returns Nothing instead of "".
            If Not IsDBNull(bNUllDB) Then
                Get_InfoFirma = sqlcom.ExecuteScalar
            Else
                Get_InfoFirma = ""
            End If

            frmMain.Cursor = Cursors.Arrow
        Catch exSQL As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Get_InfoFirma - " & sInfoFirma & "): " & exSQL.Source & ": " & exSQL.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
            Get_InfoFirma = ""
        Finally
            sqlcon.Close()
            sqlcon.Dispose()
            sqlcom.Dispose()
        End Try

    End Function

    Public Function Get_PlatitorTVA() As Boolean

        Dim sConnection As String = My.Settings.pelvoDorConnectionString
        Dim sqlcon As SqlConnection
        Dim sqlcom As SqlCommand = New SqlCommand

        frmMain.Cursor = Cursors.WaitCursor

        sqlcon = New SqlConnection(sConnection)
        Try
            sqlcon.Open()
            sqlcom = sqlcon.CreateCommand
            sqlcom.CommandText = "SELECT PlatitorDeTVA FROM Firme WHERE Activ = 1"

            Dim bNUllDB As Object = sqlcom.ExecuteScalar
            If Not IsDBNull(bNUllDB) Then
                ' Option Strict is not set, so the value converts implicitly to Boolean; a missing
                ' row gives Nothing, which converts to False.
                Get_PlatitorTVA = sqlcom.ExecuteScalar
            Else
                Get_PlatitorTVA = False
            End If

            frmMain.Cursor = Cursors.Arrow
        Catch exSQL As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & exSQL.Source & ": " & exSQL.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
            Get_PlatitorTVA = False
        Finally
            sqlcon.Close()
            sqlcon.Dispose()
            sqlcom.Dispose()
        End Try

    End Function

    Public Function GetImageFromDatabase(ByVal sColumnName As String) As System.Drawing.Image

        Dim sConnection As String = My.Settings.pelvoDorConnectionString
        Dim sqlcon As SqlConnection
        Dim sqlcom As SqlCommand = New SqlCommand

        frmMain.Cursor = Cursors.WaitCursor

        sqlcon = New SqlConnection(sConnection)
        Try
            sqlcon.Open()
            sqlcom = sqlcon.CreateCommand
            sqlcom.CommandText = "SELECT " & sColumnName & " FROM Firme WHERE Denumire=@Denumire"
            ' The nested call opens its own connection and, when it finishes, sets frmMain's
            ' cursor back to Arrow before this query runs.
            sqlcom.Parameters.AddWithValue("@Denumire", Get_InfoFirma("Denumire"))

            Dim oImageData As Object = sqlcom.ExecuteScalar()
            ' A non-binary column value makes CType throw, which the Catch turns into a message
            ' box and Nothing.
            Dim ImageData As Byte() = If(IsDBNull(oImageData), Nothing, CType(oImageData, Byte()))
            If Not ImageData Is Nothing Then
                ' The stream is left open, because Image.FromStream needs it for the image's
                ' lifetime.
                Dim NewImageStream As New MemoryStream(ImageData)
                GetImageFromDatabase = Image.FromStream(NewImageStream)
            Else
                GetImageFromDatabase = Nothing
            End If
        Catch exSQL As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetImageFromDatabase): " & vbNewLine & "Sursă: " & exSQL.Source & vbNewLine & "Mesaj: " & exSQL.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
            GetImageFromDatabase = Nothing
        Finally
            sqlcon.Close()
            sqlcon.Dispose()
            sqlcom.Dispose()
        End Try

    End Function

End Module
