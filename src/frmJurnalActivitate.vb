''' <summary>
''' Shows the activity log table in a grid and lets the user filter, reload, export, print or mail
''' it. Load, the refresh button and the clear-filter button all fill the same table in
''' DsJurnalActivitate with every row. Cauta refills that table through the adapter's parameterised
''' query, using the five boxes on ToolStrip2. The exports and the empty-list check read the grid
''' rather than the table, so they always work on what is currently shown. A failed first load shows
''' a message and closes the form; later load failures only show the message.
''' </summary>
Public Class frmJurnalActivitate

    Private Sub frmJurnalActivitate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing here ties the form's lifetime to its close, so nothing on this instance should
        ' be used once closing starts.
        Me.Dispose()
    End Sub

    Private Sub frmJurnalActivitate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono sizes a toolbar text box by its text: the empty filter boxes keep their designer width as a minimum size.
        For Each t As ToolStripTextBox In ToolStrip2.Items.OfType(Of ToolStripTextBox)() : t.TextBox.MinimumSize = New Size(62, 0) : Next
        Try
            ' Fill replaces the table's rows with the adapter's full select, and the grid shows
            ' them through its binding.
            Me.JurnalActivitateTableAdapter.Fill(Me.DsJurnalActivitate.JurnalActivitate)
        Catch ex As Exception
            MsgBox("Eroare: " & ex.Message & vbCrLf & "A apărut o eroare în timpul conectării la server!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ' The close is posted, so it runs once ShowDialog has shown the window, as any other
            ' close; a close from Load itself would dispose the form while ShowDialog still uses it.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        End Try
    End Sub


    ''' <summary>
    ''' The button's check state alone decides whether the filter bar shows. Both branches empty the
    ''' five boxes, but the grid keeps the rows of the last search until a reload.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If ToolStripButton12.CheckState = CheckState.Checked Then
            ToolStripButton12.Checked = False
            ToolStrip2.Visible = False
        Else
            ToolStrip2.Visible = True
            ToolStripButton12.Checked = True
            ' Focus goes to the first box so typing can start at once.
            ToolStripTextBox1.Focus()
        End If
        ToolStripTextBox1.Text = ""
        ToolStripTextBox2.Text = ""
        ToolStripTextBox3.Text = ""
        ToolStripTextBox4.Text = ""
        ToolStripTextBox5.Text = ""
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ' The grid's row count is tested, so after a search with no matches the dialog is refused
        ' even if the log has rows.
        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
        Else
            frmJurnalActivitateTip.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' The help file name is relative, so it is looked up from the process's current directory.
        Help.ShowHelp(Me, "ixmelia.chm", HelpNavigator.Topic, "Jurnal_activitate.htm")
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            ' Reloading leaves the filter boxes as they are, so they may no longer match the rows
            ' shown.
            Me.JurnalActivitateTableAdapter.Fill(Me.DsJurnalActivitate.JurnalActivitate)
        Catch ex As Exception
            MsgBox("Eroare: " & ex.Message & vbCrLf & "A apărut o eroare în timpul conectării la server!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
        End Try
    End Sub

    ''' <summary>
    ''' The five box texts go to the adapter in order 1 to 5, and empty boxes are passed as empty
    ''' strings. Errors show only the raw exception message, and the table keeps whatever the
    ''' adapter left in it.
    ''' </summary>
    Private Sub Cauta()
        Try
            Me.JurnalActivitateTableAdapter.Cauta(Me.DsJurnalActivitate.JurnalActivitate, Me.ToolStripTextBox1.Text, Me.ToolStripTextBox2.Text, Me.ToolStripTextBox3.Text, Me.ToolStripTextBox4.Text, Me.ToolStripTextBox5.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "pelvoDor PRO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath()
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        ' RestoreDirectory puts the process's current directory back after the dialog, which keeps
        ' the relative help path above working.
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' The extension test ignores case, so "raport.HTML" is exported as HTML.
                If Strings.Right(SaveFileDialog1.FileName, 5).ToLowerInvariant() = ".html" Then
                    General.ExportaHTML(SaveFileDialog1.FileName, Me.DataGridView1, "Jurnal activitate")
                ElseIf Strings.Right(SaveFileDialog1.FileName, 4).ToLowerInvariant() = ".txt" Then
                    General.ExportaTXT(SaveFileDialog1.FileName, Me.DataGridView1, "Jurnal activitate")
                ElseIf Strings.Right(SaveFileDialog1.FileName, 4).ToLowerInvariant() = ".xml" Then
                    ' Unlike the other two exports, the XML export takes no title.
                    General.ExportXML(SaveFileDialog1.FileName, Me.DataGridView1)
                Else
                    ' Any other extension writes nothing and shows the same message as a failed
                    ' export.
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The shared value is set before ShowDialog, so anything that reads it while the dialog is
        ' open sees 53.
        General.nRapNum = 53
        frmEMail.ShowDialog()
    End Sub

    Private Sub ToolStripButton70_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton70.Click
        Cauta()
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Enter arrives as character 13. The search uses all five boxes, not only this one, and
        ' the tab then moves focus on so the Enter is not handled twice.
        If e.KeyChar = Chr(Keys.Enter) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ToolStripTextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox2.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ToolStripTextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox3.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ToolStripTextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox4.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ToolStripTextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox5.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ToolStripButton72_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton72.Click
        Me.ToolStripTextBox1.Text = ""
        Me.ToolStripTextBox2.Text = ""
        Me.ToolStripTextBox3.Text = ""
        Me.ToolStripTextBox4.Text = ""
        Me.ToolStripTextBox5.Text = ""
        ' Clearing the whole dataset first leaves no rows from a search behind if the fill below
        ' fails.
        Me.DsJurnalActivitate.Clear()
        ' Rebinding to the table's DefaultView makes the grid show the table again, as it did
        ' before any search.
        Me.DataGridView1.DataSource = Me.DsJurnalActivitate.JurnalActivitate.DefaultView
        Try
            Me.JurnalActivitateTableAdapter.Fill(Me.DsJurnalActivitate.JurnalActivitate)
        Catch ex As Exception
            MsgBox("Eroare: " & ex.Message & vbCrLf & "A apărut o eroare în timpul conectării la server!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Closing raises FormClosing, which disposes the form.
        Me.Close()
    End Sub

End Class
