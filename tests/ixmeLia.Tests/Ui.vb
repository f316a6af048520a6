Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'Ajutor de test: raspunde ferestrelor modale (mesaje MsgBox, dialoguri) care apar in timp ce ruleaza codul programului
Public Module Ui

    Public ReadOnly Messages As New List(Of String)
    Public MessageAnswer As DialogResult = DialogResult.OK
    Private ReadOnly handlers As New List(Of Func(Of Form, Boolean))
    Private WithEvents timer As Timer

    Sub New()
        'setarile utilizatorului (AppSettings si user.config din My.Settings) intr-un folder nou, ca testele sa nu schimbe
        'setarile de pe masina si nici ale altor rulari
        Dim sFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "ixmeLia.Tests." & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(sFolder)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", sFolder)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", sFolder)
    End Sub

    'Inregistreaza o actiune pentru urmatoarea fereastra de tipul T care apare; actiunea o inchide sau o lasa deschisa
    Public Sub WhenShown(Of T As Form)(act As Action(Of T))
        handlers.Add(Function(f As Form)
                         'actiunea ruleaza dupa ce se termina Tick, ca sa poata deschide la randul ei ferestre modale
                         If TypeOf f Is T AndAlso f.Visible Then f.BeginInvoke(act, DirectCast(f, T)) : Return True
                         Return False
                     End Function)
    End Sub

    'Raspunde dialogurilor de fisiere (Open/Save) cu numele dat, si celor de alegere a folderului cu folderul dat
    Public Sub WhenFileDialog(fileName As String)
        handlers.Add(Function(f As Form)
                         If f.GetType().FullName <> "System.Windows.Forms.CommonDialog+DialogForm" OrElse Not f.Visible Then Return False
                         Dim owner = f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)
                         Dim dlg = owner?.GetValue(f)
                         If TypeOf dlg Is FileDialog Then
                             'dialogul de fisiere din Mono ia numele din caseta lui si se inchide cu OK doar prin butonul Open/Save
                             Dim camp = Function(nume As String) GetType(FileDialog).GetField(nume, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg)
                             DirectCast(camp("fileNameComboBox"), ComboBox).Text = fileName
                             f.BeginInvoke(New Action(AddressOf DirectCast(camp("openSaveButton"), Button).PerformClick))
                             Return True
                         ElseIf TypeOf dlg Is FolderBrowserDialog Then
                             DirectCast(dlg, FolderBrowserDialog).SelectedPath = fileName
                         Else
                             Return False
                         End If
                         f.DialogResult = DialogResult.OK
                         Return True
                     End Function)
    End Sub

    'Raspunde dialogului de tiparire cu imprimanta implicita (OK)
    Public Sub WhenPrintDialog()
        handlers.Add(Function(f As Form)
                         If f.GetType().FullName <> "System.Windows.Forms.CommonDialog+DialogForm" OrElse Not f.Visible Then Return False
                         If Not TypeOf f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f) Is PrintDialog Then Return False
                         f.AcceptButton.PerformClick()
                         Return True
                     End Function)
    End Sub

    'Porneste urmarirea ferestrelor; Reset sterge mesajele si actiunile ramase
    Public Sub Reset()
        Messages.Clear() : handlers.Clear() : MessageAnswer = DialogResult.OK
        If timer Is Nothing Then
            timer = New Timer() With {.Interval = 50}
            timer.Start()
        End If
    End Sub

    Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().FullName = "System.Windows.Forms.MessageBox+MessageBoxForm" Then
                If f.Visible Then
                    Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                    f.DialogResult = MessageAnswer
                End If
            Else
                For Each h In handlers.ToList()
                    If h(f) Then handlers.Remove(h) : Exit For
                Next
            End If
        Next
    End Sub
End Module

'Setarile pe care fereastra de autentificare le salveaza: se citesc cand se creeaza clasa de test, Refa le scrie inapoi
Public Class SetariAutentificare
    Private ReadOnly chei() As String = {"SalveazaParola", "Server", "BazaDeDate", "Utilizator", "Parola", "StringConnectare"}
    Private ReadOnly setari As New Dictionary(Of String, String)

    Public Sub New()
        Dim config As New AppSettings(AppSettings.Config.PrivateFile)
        For Each k In chei
            setari(k) = config.GetSetting(k)
        Next
    End Sub

    Public Sub Refa()
        Dim config As New AppSettings(AppSettings.Config.PrivateFile)
        For Each k In chei
            config.SaveSetting(k, setari(k))
        Next
    End Sub
End Class
