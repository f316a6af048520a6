Imports System.Text

'Cifrul RC4: textul criptat se pastreaza ca sir hexazecimal, ca sa incapa in coloana Parola si in fisierul de setari
Public Class RC4

    ''' <summary>
    ''' Each UTF-8 byte of the ciphered text becomes two uppercase hex digits, so the output is
    ''' twice the byte count; e.g. a result byte 10 gives "0A". A Nothing text is treated as empty
    ''' and yields "".
    ''' </summary>
    Public Shared Function Encrypt(ByVal sText As String, ByVal sKey As String) As String
        Dim bRezultat() As Byte = Transforma(Encoding.UTF8.GetBytes(If(sText, "")), sKey)
        Dim sb As New StringBuilder(bRezultat.Length * 2)
        For Each b As Byte In bRezultat
            sb.Append(b.ToString("X2"))
        Next
        Return sb.ToString()
    End Function

    Public Shared Function Decrypt(ByVal sText As String, ByVal sKey As String) As String
        sText = If(sText, "")
        ' Two hex digits make one byte: a 6-character string gives a 3-byte array and an empty
        ' string a zero-length array; a non-hex pair makes Convert.ToByte throw.
        Dim bDate(sText.Length \ 2 - 1) As Byte
        For i As Integer = 0 To bDate.Length - 1
            bDate(i) = Convert.ToByte(sText.Substring(i * 2, 2), 16)
        Next
        Return Encoding.UTF8.GetString(Transforma(bDate, sKey))
    End Function

    ''' <summary>
    ''' Encrypt and Decrypt both use this, because the keystream depends only on the key and XORing
    ''' twice with the same stream restores the bytes. The key must be non-empty, since i Mod 0
    ''' would throw.
    ''' </summary>
    Private Shared Function Transforma(ByVal bDate() As Byte, ByVal sKey As String) As Byte()
        Dim bCheie() As Byte = Encoding.UTF8.GetBytes(sKey)
        Dim s(255) As Integer
        For i As Integer = 0 To 255
            s(i) = i
        Next
        Dim j As Integer = 0
        For i As Integer = 0 To 255
            j = (j + s(i) + bCheie(i Mod bCheie.Length)) Mod 256
            Dim t As Integer = s(i) : s(i) = s(j) : s(j) = t
        Next
        Dim bRezultat(bDate.Length - 1) As Byte
        Dim x As Integer = 0
        j = 0
        For k As Integer = 0 To bDate.Length - 1
            x = (x + 1) Mod 256
            j = (j + s(x)) Mod 256
            Dim t As Integer = s(x) : s(x) = s(j) : s(j) = t
            bRezultat(k) = bDate(k) Xor CByte(s((s(x) + s(j)) Mod 256))
        Next
        Return bRezultat
    End Function
End Class
