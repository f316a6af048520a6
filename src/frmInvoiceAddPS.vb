Imports System.Data.SqlClient

Public Class frmInvoiceAddPS

	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		'reset arr
		arr.Clear()

		'close form
		Me.Close()
	End Sub

	''' <summary>
	''' Button2 closes the dialog from its handler only after the checks pass (it has no DialogResult:
	''' Mono closes such a button's form before its Click runs).
	''' </summary>
	Private Sub frmInvoiceAddPS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		'dacă scap de frmInvoice (e.g. Close), trebuie resetat bModFact
		bModFact = False
		' This runs on every close, Close included, so the form is disposed each time it shuts.
		Me.Dispose()
	End Sub

	Private Sub frmInvoiceAddPS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
		PreiaNumereleTastate(Me)
		'niveluri zecimale
		SetNUDDecimalPlaces(NumericUpDown1)
		SetNUDDecimalPlaces(NumericUpDown2)

		'afișez totalul
		Label10.Text = NumericUpDown2.Text

		'dacă modific totul e pre-populat
		If bModFact = True Then
			'titlul
			Me.Text = "Modify product/service"

			'current settings to arr
			Dim M() As String = CType(arr.ToArray(GetType(String)), String())

			'buton name
			Button2.Text = "&Modify"

			'setez controalele
			NumericUpDown1.Value = CDbl(M(0)) 'qty
			ComboBox3.Text = M(1) 'desc
			NumericUpDown2.Value = CDbl(M(2)) 'unit price
		End If
	End Sub

	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
		'trebuie minim completat Description
		If ComboBox3.Text = "" Then
			MsgBox("Enter the name of the product/service!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
			ComboBox3.Focus()
			FlashComboBox(ComboBox3)
			Exit Sub
		End If

		'dacă qty e zero, ambele controale sunt invalide
		If NumericUpDown1.Value = 0 Then
			MsgBox("Enter the product/service quantity!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
			NumericUpDown1.Focus()
			FlashNumericUpDown(NumericUpDown1)
			Exit Sub
		End If

		'dacă unit price e zero, ambele controale sunt invalide
		If NumericUpDown2.Value = 0 Then
			MsgBox("Enter the product/service unit price!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
			NumericUpDown2.Focus()
			FlashNumericUpDown(NumericUpDown2)
			Exit Sub
		End If

		'valori pt a trimite subTable
		arr.Clear()

		'Order is important!
		arr.Add(CDbl(NumericUpDown1.Value).ToString)		'Cantitate
		' The slots are 0 quantity, 1 description, 2 unit price, 3 total. Load reads the same
		' slots back when modifying a line.
		arr.Add(ComboBox3.Text)								'Descriere
		arr.Add(CDbl(NumericUpDown2.Value).ToString(sZecimale))	'Pret unitar fara TVA
		' The total is read back from Label10's text, so the label must always hold a number that
		' CDbl can parse.
		arr.Add(CDbl(Label10.Text).ToString(sZecimale))		'Total

		'close form
		Me.Close()
	End Sub

	''' <summary>
	''' Example: quantity 2.5 and unit price 4.00 give a total of 10, formatted with sZecimale.
	''' </summary>
	Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
		'calculez totalul
		Label10.Text = (NumericUpDown1.Value * NumericUpDown2.Value).ToString(sZecimale)
	End Sub

	Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
		'calculez totalul
		Label10.Text = (NumericUpDown1.Value * NumericUpDown2.Value).ToString(sZecimale)
	End Sub

	Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
		'clic pt a deschide și selecta baza de date
		bSelectButt = True

		'reset arr
		arr.Clear()

		'deschid frmProduseServicii pe modul de selectare
		frmPS.ShowDialog()

		'preiau toate valorile
		Dim M() As String = CType(arr.ToArray(GetType(String)), String())

		'dacă nu e nimic selectat în DataGrid1 - exit (otherwise error)
		If M.Length = 0 Then
			' bSelectButt must be cleared on both exits.
			bSelectButt = False
			Exit Sub
		End If

		'setez subTable cu valorile primite din frmProduseServicii
		Me.ComboBox3.Text = M(0)
		' The price is set after the text, so the value from the selection dialog is the one kept.
		Me.NumericUpDown2.Value = CDbl(M(2))
		arr.Clear()

		'reset bSelectButt
		bSelectButt = False
	End Sub

	''' <summary>
	''' This runs after Load, so on modify the description set in Load comes before the catalogue
	''' items are added.
	''' </summary>
	Private Sub frmInvoiceAddPS_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
		'populez ComboBox
		PopuleazaComboBoxCuProduseServicii(ComboBox3)
	End Sub

	Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
		'get ConnectionString
		Dim ConnectionString As String = My.Settings.pelvoDorConnectionString

		'setez cursorul pe  WAIT
		Me.Cursor = Cursors.WaitCursor

		'creez conexiunea
		Dim objSQLconnection As New SqlConnection(ConnectionString)
		Dim objSQLCommand As New SqlCommand()

		Try
			'open connection
			objSQLconnection.Open()
			objSQLCommand = objSQLconnection.CreateCommand

			objSQLCommand.CommandText = "SELECT PretUnitar FROM ProduseServicii WHERE Denumire=@Denumire"
			objSQLCommand.Parameters.AddWithValue("@Denumire", ComboBox3.Text)
			Dim reader As SqlDataReader = objSQLCommand.ExecuteReader()

			While reader.Read
				' If several rows share the name, the last one read sets the price. If none match,
				' the price stays as it was.
				NumericUpDown2.Value = CDbl(reader.Item(0).ToString)
			End While

			'close reader
			reader.Close()

			'reset mouse cursor
			Me.Cursor = Cursors.Arrow

		Catch ex As Exception
			'reset mouse cursor
			Me.Cursor = Cursors.Arrow

			MsgBox("Eroare (GetProdusServiciuInfo): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
		Finally
			'close connection
			objSQLconnection.Close()

			'Dispose objects
			objSQLconnection.Dispose()
			objSQLCommand.Dispose()
		End Try
	End Sub

End Class
