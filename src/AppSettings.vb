' Stores string key/value settings in an XML file under either the per-user or the all-users
' application data folder, chosen once at construction. The constructor fixes the file path and
' creates the folder and a skeleton file when they are missing, so GetSetting and SaveSetting can
' assume the file exists. Every read or write reloads the whole file from disk, and SaveSetting
' rewrites it, so no document is held between calls. Both lookups go through FindSetting, which
' returns the first add element whose key attribute matches.
Imports System.IO
Imports System.Xml
Imports System.Text
Public Class AppSettings

    ''' <summary>
    ''' Full path built by InitializeConfigFile; both public methods load and save this path, so the
    ''' constructor must have run first.
    ''' </summary>
    Private _configFileName As String
    Private _configFileType As Config

    Public Enum Config
        SharedFile = 0
        PrivateFile = 1
    End Enum

    Public Sub New(ByVal ConfigFileType As Config)
        'specify application config or shared config
        _configFileType = ConfigFileType

        'initializes config file
        InitializeConfigFile()
    End Sub

    Private Sub InitializeConfigFile()
        'PrivateFile   -> Application Data folder
        'SharedFile    -> Common Application Data folder

        Dim sFilename As New StringBuilder()
        Select Case _configFileType
            Case Config.PrivateFile
                sFilename.Append(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))
            Case Config.SharedFile
                sFilename.Append(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData))
        End Select
        sFilename.Append("\melleLia\")
        sFilename.Append(Application.ProductName)

        ' CreateDirectory also creates any missing parent folder, so a first run builds both the
        ' company-level and the product-level folder in one call.
        If Not Directory.Exists(sFilename.ToString()) Then
            Directory.CreateDirectory(sFilename.ToString())
        End If

        ' For product "Invoice" the result is ...\melleLia\Invoice\Invoice.config.
        sFilename.Append("\")
        sFilename.Append(Application.ProductName)
        sFilename.Append(".config")

        _configFileName = sFilename.ToString()

        ' An existing file is left untouched, so saved settings survive restarts; only a missing
        ' file gets the skeleton, whose appSettings section holds just two XML comments and no add
        ' elements.
        If Not File.Exists(_configFileName) Then
            'creates empty file
            Dim sw As New StreamWriter(File.Open(_configFileName, FileMode.Create))
            sw.WriteLine("<?xml version=""1.0"" encoding=""utf-8""?>")

            sw.WriteLine("<configuration>")
            sw.WriteLine("  <appSettings>")
            sw.WriteLine("    <!--   Setările aplicatiei sunt introduse aici.-->")
            sw.WriteLine("    <!--   Exemplu: <add key=""denumire_setare"" value=""valoare_setare""/> -->")
            sw.WriteLine("  </appSettings>")
            sw.WriteLine("</configuration>")
            sw.Close()
        End If
    End Sub

    ''' <summary>
    ''' The TryCast skips comment and other non-element nodes; if several add elements share the
    ''' key, only the first in document order is ever read or updated.
    ''' </summary>
    Private Function FindSetting(ByVal xmlDoc As XmlDocument, ByVal key As String) As XmlElement
        'looks up the setting without building the key into the query
        For Each node As XmlNode In xmlDoc.DocumentElement.SelectNodes("/configuration/appSettings/add")
            Dim element As XmlElement = TryCast(node, XmlElement)
            If element IsNot Nothing AndAlso element.HasAttribute("key") AndAlso element.GetAttribute("key") = key Then
                Return element
            End If
        Next
        Return Nothing
    End Function

    Public Function GetSetting(ByVal key As String) As String
        'reads config file
        Dim xmlDoc As New XmlDocument()
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(_configFileName)

        'gets setting
        Dim xmlNode As XmlNode
        xmlNode = FindSetting(xmlDoc, key)
        If (Not xmlNode Is Nothing) Then
            ' A matched element without a value attribute makes GetNamedItem return Nothing, so
            ' this line then throws a NullReferenceException.
            Return xmlNode.Attributes.GetNamedItem("value").Value
        Else
            ' A missing key gives Nothing, while a key stored with value="" gives an empty string,
            ' so callers can tell the two apart.
            Return Nothing
        End If
    End Function

    Public Sub SaveSetting(ByVal key As String, ByVal value As String)
        'reads config file
        Dim xmlDoc As New XmlDocument()
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(_configFileName)

        'gets setting
        Dim xmlElement As XmlElement
        xmlElement = FindSetting(xmlDoc, key)
        If (Not xmlElement Is Nothing) Then
            'key exists
            xmlElement.Attributes.GetNamedItem("value").Value = value
        Else
            'key does not exists
            xmlElement = xmlDoc.CreateElement("add")
            xmlElement.SetAttribute("key", key)
            xmlElement.SetAttribute("value", value)

            'gets appSettings node
            Dim xmlNode As XmlNode
            ' Reached only for a new key; the new element is appended after any existing add
            ' elements, so it becomes the last one.
            xmlNode = xmlDoc.DocumentElement.SelectSingleNode("/configuration/appSettings")
            If (Not xmlNode Is Nothing) Then
                'appSettings exists
                'appends new setting value
                xmlNode.AppendChild(xmlElement)
            Else
                'appSettings does not exists
                'creates appSettings node
                Try
                    'gets configuration node
                    xmlNode = xmlDoc.DocumentElement.SelectSingleNode("/configuration")
                    'creates appSettings node
                    xmlNode.AppendChild(xmlDoc.CreateElement("appSettings"))
                    'gets appSettings node
                    xmlNode = xmlDoc.DocumentElement.SelectSingleNode("/configuration/appSettings")
                    'asigns new setting to appSettings node
                    xmlNode.AppendChild(xmlElement)
                Catch ex As Exception
                    ' Wraps any failure in this branch, for example a root element not named
                    ' configuration, which leaves xmlNode as Nothing, and keeps the original as
                    ' the inner exception.
                    Throw New System.Exception("Could not set value", ex)
                End Try
            End If
        End If
        ' The whole loaded document is written back, so comments and other settings in the file
        ' are kept alongside the change.
        xmlDoc.Save(_configFileName)
    End Sub

End Class
