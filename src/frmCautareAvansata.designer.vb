<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCautareAvansata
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCautareAvansata))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel96 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel97 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox2 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel98 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox3 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel99 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox4 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator56 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton195 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip43 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton198 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton199 = New System.Windows.Forms.ToolStripButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip43.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel96, Me.ToolStripTextBox1, Me.ToolStripLabel97, Me.ToolStripTextBox2, Me.ToolStripLabel98, Me.ToolStripTextBox3, Me.ToolStripLabel99, Me.ToolStripTextBox4, Me.ToolStripSeparator56, Me.ToolStripButton195, Me.ToolStripButton2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(792, 25)
        Me.ToolStrip1.TabIndex = 32
        Me.ToolStrip1.Text = "ToolStrip18"
        '
        'ToolStripLabel96
        '
        Me.ToolStripLabel96.Name = "ToolStripLabel96"
        Me.ToolStripLabel96.Size = New System.Drawing.Size(75, 22)
        Me.ToolStripLabel96.Text = "Tip document:"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripTextBox1.Items.AddRange(New Object() {"Factură", "Proformă", "Comandă client", "Aviz", "Invoice"})
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(95, 25)
        '
        'ToolStripLabel97
        '
        Me.ToolStripLabel97.Name = "ToolStripLabel97"
        Me.ToolStripLabel97.Size = New System.Drawing.Size(34, 22)
        Me.ToolStripLabel97.Text = "Data:"
        '
        'ToolStripTextBox2
        '
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        Me.ToolStripTextBox2.Size = New System.Drawing.Size(80, 25)
        '
        'ToolStripLabel98
        '
        Me.ToolStripLabel98.Name = "ToolStripLabel98"
        Me.ToolStripLabel98.Size = New System.Drawing.Size(68, 22)
        Me.ToolStripLabel98.Text = "Cumpărător:"
        '
        'ToolStripTextBox3
        '
        Me.ToolStripTextBox3.Name = "ToolStripTextBox3"
        Me.ToolStripTextBox3.Size = New System.Drawing.Size(85, 25)
        '
        'ToolStripLabel99
        '
        Me.ToolStripLabel99.Name = "ToolStripLabel99"
        Me.ToolStripLabel99.Size = New System.Drawing.Size(84, 22)
        Me.ToolStripLabel99.Text = "Produs/serviciu:"
        '
        'ToolStripTextBox4
        '
        Me.ToolStripTextBox4.Name = "ToolStripTextBox4"
        Me.ToolStripTextBox4.Size = New System.Drawing.Size(85, 25)
        '
        'ToolStripSeparator56
        '
        Me.ToolStripSeparator56.Name = "ToolStripSeparator56"
        Me.ToolStripSeparator56.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton195
        '
        Me.ToolStripButton195.Image = CType(resources.GetObject("ToolStripButton195.Image"), System.Drawing.Image)
        Me.ToolStripButton195.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton195.Name = "ToolStripButton195"
        Me.ToolStripButton195.Size = New System.Drawing.Size(56, 22)
        Me.ToolStripButton195.Text = "Caută"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripButton2.Text = "Căutare nouă"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(12, 53)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(768, 495)
        Me.DataGridView1.TabIndex = 33
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 551)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(792, 22)
        Me.StatusStrip1.TabIndex = 34
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(63, 17)
        Me.ToolStripStatusLabel1.Text = "0 rezulat(e)"
        '
        'ToolStrip43
        '
        Me.ToolStrip43.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton198, Me.ToolStripButton199})
        Me.ToolStrip43.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip43.Name = "ToolStrip43"
        Me.ToolStrip43.Size = New System.Drawing.Size(792, 25)
        Me.ToolStrip43.TabIndex = 35
        Me.ToolStrip43.Text = "ToolStrip43"
        '
        'ToolStripButton198
        '
        Me.ToolStripButton198.Image = CType(resources.GetObject("ToolStripButton198.Image"), System.Drawing.Image)
        Me.ToolStripButton198.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton198.Name = "ToolStripButton198"
        Me.ToolStripButton198.Size = New System.Drawing.Size(72, 22)
        Me.ToolStripButton198.Text = "Tipăreşte"
        '
        'ToolStripButton199
        '
        Me.ToolStripButton199.Image = CType(resources.GetObject("ToolStripButton199.Image"), System.Drawing.Image)
        Me.ToolStripButton199.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton199.Name = "ToolStripButton199"
        Me.ToolStripButton199.Size = New System.Drawing.Size(65, 22)
        Me.ToolStripButton199.Text = "Exportă"
        '
        'frmCautareAvansata
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 573)
        Me.Controls.Add(Me.ToolStrip43)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmCautareAvansata"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Căutare avansată"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip43.ResumeLayout(False)
        Me.ToolStrip43.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel96 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel97 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox2 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel98 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox3 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel99 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox4 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator56 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton195 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip43 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton198 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton199 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
