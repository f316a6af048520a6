<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvoiceAddPS
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInvoiceAddPS))
		Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
		Me.Button7 = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Button2 = New System.Windows.Forms.Button
		Me.Button1 = New System.Windows.Forms.Button
		Me.ComboBox3 = New System.Windows.Forms.ComboBox
		CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'NumericUpDown2
		'
		Me.NumericUpDown2.DecimalPlaces = 2
		Me.NumericUpDown2.Location = New System.Drawing.Point(115, 64)
		Me.NumericUpDown2.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
		Me.NumericUpDown2.Minimum = New Decimal(New Integer() {2147483647, 0, 0, -2147483648})
		Me.NumericUpDown2.Name = "NumericUpDown2"
		Me.NumericUpDown2.Size = New System.Drawing.Size(165, 20)
		Me.NumericUpDown2.TabIndex = 3
		Me.NumericUpDown2.ThousandsSeparator = True
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(12, 68)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(97, 13)
		Me.Label4.TabIndex = 166
		Me.Label4.Text = "Unit price:"
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(12, 15)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(97, 13)
		Me.Label3.TabIndex = 165
		Me.Label3.Text = "Quantity:"
		'
		'NumericUpDown1
		'
		Me.NumericUpDown1.DecimalPlaces = 2
		Me.NumericUpDown1.Location = New System.Drawing.Point(115, 12)
		Me.NumericUpDown1.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
		Me.NumericUpDown1.Minimum = New Decimal(New Integer() {2147483647, 0, 0, -2147483648})
		Me.NumericUpDown1.Name = "NumericUpDown1"
		Me.NumericUpDown1.Size = New System.Drawing.Size(165, 20)
		Me.NumericUpDown1.TabIndex = 0
		Me.NumericUpDown1.ThousandsSeparator = True
		Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'Button7
		'
		Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
		Me.Button7.Location = New System.Drawing.Point(248, 38)
		Me.Button7.Name = "Button7"
		Me.Button7.Size = New System.Drawing.Size(32, 20)
		Me.Button7.TabIndex = 2
		Me.Button7.UseVisualStyleBackColor = True
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(12, 41)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(97, 13)
		Me.Label1.TabIndex = 169
		Me.Label1.Text = "Description:"
		'
		'Label8
		'
		Me.Label8.Location = New System.Drawing.Point(12, 94)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(97, 13)
		Me.Label8.TabIndex = 174
		Me.Label8.Text = "TOTAL:"
		'
		'Label10
		'
		Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label10.Location = New System.Drawing.Point(115, 91)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(165, 20)
		Me.Label10.TabIndex = 175
		Me.Label10.Text = "0,00"
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Button2
		'
		Me.Button2.Location = New System.Drawing.Point(124, 119)
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(75, 23)
		Me.Button2.TabIndex = 4
		Me.Button2.Text = "&Add"
		Me.Button2.UseVisualStyleBackColor = True
		'
		'Button1
		'
		Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Button1.Location = New System.Drawing.Point(205, 119)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(75, 23)
		Me.Button1.TabIndex = 5
		Me.Button1.Text = "&Close"
		Me.Button1.UseVisualStyleBackColor = True
		'
		'ComboBox3
		'
		Me.ComboBox3.FormattingEnabled = True
		Me.ComboBox3.Items.AddRange(New Object() {"Comandă anulată", "Comandă nouă", "Comandă procesată"})
		Me.ComboBox3.Location = New System.Drawing.Point(115, 37)
		Me.ComboBox3.Name = "ComboBox3"
		Me.ComboBox3.Size = New System.Drawing.Size(127, 21)
		Me.ComboBox3.Sorted = True
		Me.ComboBox3.TabIndex = 1
		'
		'frmInvoiceAddPS
		'
		Me.AcceptButton = Me.Button2
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.Button1
		Me.ClientSize = New System.Drawing.Size(292, 151)
		Me.Controls.Add(Me.ComboBox3)
		Me.Controls.Add(Me.Button2)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Button7)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.NumericUpDown2)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.NumericUpDown1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmInvoiceAddPS"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Add product/service"
		CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
	Friend WithEvents Button7 As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Button2 As System.Windows.Forms.Button
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
End Class
