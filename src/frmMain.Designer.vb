<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FisierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateImpliciteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.IesireToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NomenclatoareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FurnizoriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PersoaneDeContactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DelegatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AngajatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProduseServiciiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConturiBancareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RapoarteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturiEmiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturiEmisePerCumparatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturiEmisePerJudetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturiEmisePeValutaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturiEmisePerCumparatorSiValutaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturiAnulateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturiAnulatePerCumparatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturiSiProformeEmisePerCumparatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProformeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProformeEmiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChitanteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChitanteEmiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChitanteEmisePerCumparatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChitanteEmisePeValutaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChitanteEmisePerCumparatorSiValutaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChitanteAnulateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChitanteAnulatePerCumparatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AvizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AvizeEmiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AvizeEmisePerCumparatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AvizeAnulateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AvizeAnulatePerCumparatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComenziClientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComenziClientEmiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComenziClientPerCumparatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComenziClientPeStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComenziClientPerCumparatorSiStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvoicesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvoicesPeValutaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvoicesPerClientSiValutaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProduseSiServiciiFacturateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SituatiiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SituatieFacturiEmiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SituatieFacturiEmisePePerioadaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SituatieFacturiEmisePerCumparatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SituatieFacturiEmisePeStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SituatieFacturiEmisePerCumparatorSiStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SituatieFacturiFurnizoriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SituatieFacturiFurnizoriPePerioadaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SituatieFacturiFurnizoriPerFurnizorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SituatieFacturiFurnizoriPeStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SituatieFacturiFurnizoriPerFurnizorSiStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SituatieIncasariToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SituatieIncasariPePerioadaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SituatieIncasariPerCumparatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SituatiePlatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SituatiePlatiPePerioadaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SituatiePlatiPerFurnizorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraficeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraficFacturiEmiseAnualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraficFacturiEmiseAnualValutaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraficFacturiEmiseSemestrialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraficFacturiEmiseCuaternarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraficFacturiEmiseTrimestrialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraficFacturiEmiseBimestrialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraficFaraTVAFacturiEmiseAnualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraficTVAFacturiEmiseAnualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.GraficChitanteEmiseAnualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraficChitanteEmiseAnualValutaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InstrumenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturareMultiplaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CautareAvansataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.UtilizatoriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JurnalActivitateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualizareAplicatieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.FacturaA4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturaA5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturaA7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturaSiChitantaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ProformaA4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProformaA5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProformaA7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton3 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.AvizA4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AvizA5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AvizA7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton21 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton22 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton67 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton23 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton24 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton25 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton26 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton27 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton28 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton29 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton68 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip7 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton30 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton31 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton32 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton33 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton34 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton35 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip8 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton36 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton37 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton38 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton39 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton40 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip9 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton41 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton42 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton43 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip10 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton44 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton45 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton46 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton47 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip11 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton48 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton49 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton50 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton51 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton52 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton53 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton54 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip12 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton55 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton56 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton57 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton58 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton59 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip13 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton60 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton61 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton62 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton63 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton64 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox60 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox61 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox62 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox63 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox64 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox65 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton65 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton66 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.SerieDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumarDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chk_DataScadentaDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataScadentaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CumparatorDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NrRegComDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIF_CNPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SediulDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JudetulDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContulDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BancaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumeDelegatDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SeriaBI_CIDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumarBI_CIDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EliberatDeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MijlocDeTranportDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NrMijlocDeTransportDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataOraExpeditieDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValoareFaraTVADataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValoareTVADataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MentiuniDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chk_ChitantaDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Numar_ChitantaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Serie_ChitantaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Data_ChitantaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MonedaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EchivalentaLEIDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IntocmitDeNumeleDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IntocmitDeTipActDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IntocmitDeActSeriaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IntocmitDeActNumarDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IntocmitDeCNPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModificatDeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataOraModificareDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FacturaIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.NumarDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chk_DataScadentaDataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataScadentaDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CumparatorDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NrRegComDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIF_CNPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SediulDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JudetulDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContulDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BancaDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumeDelegatDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SeriaBI_CIDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumarBI_CIDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EliberatDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MijlocDeTranportDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NrMijlocDeTransportDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataOraExpeditieDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValoareFaraTVADataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValoareTVADataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MentiuniDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MonedaDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EchivalentaLeiDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IntocmitDeNumeleDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IntocmitDeTipActDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IntocmitDeActSeriaDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IntocmitDeActNumarDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IntocmitDeCNPDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModificatDeDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataOraModificareDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProformaIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView4 = New System.Windows.Forms.DataGridView()
        Me.SerieDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumarDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CumparatorDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NrRegComDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIF_CNPDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SediulDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JudetulDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SumaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MonedaDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EchivalentaLEIDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReprezentandDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModificatDeDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataOraModificareDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChitantaIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView10 = New System.Windows.Forms.DataGridView()
        Me.SerieDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumarDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CumparatorDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NrRegComDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIF_CNPDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SediulDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JudetulDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContulDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BancaDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumeDelegatDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SeriaBI_CIDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumarBI_CIDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EliberatDeDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MijlocDeTranportDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NrMijlocDeTransportDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataOraExpeditieDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MentiuniDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IntocmitDeNumeleDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IntocmitDeTipActDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IntocmitDeActSeriaDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IntocmitDeActNumarDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IntocmitDeCNPDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModificatDeDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataOraModificareDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvizIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView17 = New System.Windows.Forms.DataGridView()
        Me.StatusDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumarDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TermenDeLivrare_ChkDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TermenDeLivrareDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CumparatorDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NrRegComDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIF_CNPDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SediulDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JudetulDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContulDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BancaDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MentiuniDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModificatDeDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataOraModificareDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ComandaClientIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView11 = New System.Windows.Forms.DataGridView()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.SerieDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumarDataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MagazinDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CasaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Buc500LEIDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total500LEIDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Buc200LEIDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total200LEIDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Buc100LEIDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total100LEIDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Buc50LEIDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total50LEIDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Buc10LEIDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total10LEIDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Buc5LEIDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total5LEIDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Buc1LEUDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total1LEUDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Buc50BaniDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total50BaniDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Buc10BaniDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total10BaniDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Buc5BaniDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total5BaniDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Buc1BanDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total1BanDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MonetarIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView13 = New System.Windows.Forms.DataGridView()
        Me.TipActDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NrActDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ExplicatiiDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IncasariDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlatiDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView5 = New System.Windows.Forms.DataGridView()
        Me.SerieDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumarDataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataScadentaDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CumparatorDataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NrRegComDataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIF_CNPDataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValoareDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AchitatDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RestDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusDataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FacturaIDDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView14 = New System.Windows.Forms.DataGridView()
        Me.TipIncasareDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumarDataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerieDataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValoareDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MonedaDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EchivalentaLeiDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalDataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ObservatiiDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IncasareIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FacturaIDDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView7 = New System.Windows.Forms.DataGridView()
        Me.SerieDataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumarDataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chk_DataScadentaDataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataScadentaDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FurnizorDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NrORCDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIF_CUIDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AdresaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValoareFaraTVADataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValoareTVADataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalDataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MonedaDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EchivalentaLEIDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValoareDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AchitatDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RestDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ObservatiiDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusDataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModificatDeDataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataOraModificareDataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FacturaIDDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView6 = New System.Windows.Forms.DataGridView()
        Me.ModalitateDePlataDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumarDataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerieDataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReprezentandDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValoareDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MonedaDataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EchivalentaLeiDataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalDataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ObservatiiDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlataIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FacturaIDDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView8 = New System.Windows.Forms.DataGridView()
        Me.ContractIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumarDataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BeneficiarDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TermenDePlataDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescriereDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataExpirariiDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NotificareInAvansDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LocatieDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContractInDerulareDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ContractDerulatDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ObservatiiDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModificatDeDataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataOraModificareDataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView16 = New System.Windows.Forms.DataGridView()
        Me.ContractIDDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumarDataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FurnizorDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TermenDePlataDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescriereDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataExpirariiDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NotificareInAvansDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LocatieDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContractInDerulareDataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ContractDerulatDataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ObservatiiDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModificatDeDataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataOraModificareDataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DsFacturi = New ixmeLia.dsFacturi()
        Me.FacturiBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsProforme = New ixmeLia.dsProforme()
        Me.ProformeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ProformeTableAdapter = New ixmeLia.dsProformeTableAdapters.ProformeTableAdapter()
        Me.DsChitante = New ixmeLia.dsChitante()
        Me.ChitanteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsAvize = New ixmeLia.dsAvize()
        Me.AvizeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AvizeTableAdapter = New ixmeLia.dsAvizeTableAdapters.AvizeTableAdapter()
        Me.DsComenziClient = New ixmeLia.dsComenziClient()
        Me.ComenziClientBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsMonetare = New ixmeLia.dsMonetare()
        Me.MonetareBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MonetareTableAdapter = New ixmeLia.dsMonetareTableAdapters.MonetareTableAdapter()
        Me.DsFacturiFurnizori = New ixmeLia.dsFacturiFurnizori()
        Me.FacturiFurnizoriBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.FacturiFurnizoriTableAdapter = New ixmeLia.dsFacturiFurnizoriTableAdapters.FacturiFurnizoriTableAdapter()
        Me.DsSituatieFacturi = New ixmeLia.dsSituatieFacturi()
        Me.SituatieFacturiBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsIncasari = New ixmeLia.dsIncasari()
        Me.IncasariBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsPlati = New ixmeLia.dsPlati()
        Me.PlatiBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.FacturiTableAdapter = New ixmeLia.dsFacturiTableAdapters.FacturiTableAdapter()
        Me.ChitanteTableAdapter = New ixmeLia.dsChitanteTableAdapters.ChitanteTableAdapter()
        Me.ComenziClientTableAdapter = New ixmeLia.dsComenziClientTableAdapters.ComenziClientTableAdapter()
        Me.SituatieFacturiTableAdapter = New ixmeLia.dsSituatieFacturiTableAdapters.SituatieFacturiTableAdapter()
        Me.IncasariTableAdapter = New ixmeLia.dsIncasariTableAdapters.IncasariTableAdapter()
        Me.PlatiTableAdapter = New ixmeLia.dsPlatiTableAdapters.PlatiTableAdapter()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        Me.ToolStrip5.SuspendLayout()
        Me.ToolStrip6.SuspendLayout()
        Me.ToolStrip7.SuspendLayout()
        Me.ToolStrip8.SuspendLayout()
        Me.ToolStrip9.SuspendLayout()
        Me.ToolStrip10.SuspendLayout()
        Me.ToolStrip11.SuspendLayout()
        Me.ToolStrip12.SuspendLayout()
        Me.ToolStrip13.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsFacturi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FacturiBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsProforme, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProformeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsChitante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChitanteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsAvize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AvizeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsComenziClient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComenziClientBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsMonetare, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MonetareBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsFacturiFurnizori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FacturiFurnizoriBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSituatieFacturi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SituatieFacturiBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsIncasari, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IncasariBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsPlati, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlatiBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FisierToolStripMenuItem, Me.NomenclatoareToolStripMenuItem, Me.RapoarteToolStripMenuItem, Me.SituatiiToolStripMenuItem, Me.GraficeToolStripMenuItem, Me.InstrumenteToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1000, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FisierToolStripMenuItem
        '
        Me.FisierToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigurareToolStripMenuItem, Me.DateImpliciteToolStripMenuItem, Me.ToolStripSeparator1, Me.IesireToolStripMenuItem})
        Me.FisierToolStripMenuItem.Name = "FisierToolStripMenuItem"
        Me.FisierToolStripMenuItem.Size = New System.Drawing.Size(60, 22)
        Me.FisierToolStripMenuItem.Text = "&Fişier"
        '
        'ConfigurareToolStripMenuItem
        '
        Me.ConfigurareToolStripMenuItem.Name = "ConfigurareToolStripMenuItem"
        Me.ConfigurareToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.ConfigurareToolStripMenuItem.Text = "&Configurare..."
        '
        'DateImpliciteToolStripMenuItem
        '
        Me.DateImpliciteToolStripMenuItem.Name = "DateImpliciteToolStripMenuItem"
        Me.DateImpliciteToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.DateImpliciteToolStripMenuItem.Text = "&Date implicite..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 6)
        '
        'IesireToolStripMenuItem
        '
        Me.IesireToolStripMenuItem.Name = "IesireToolStripMenuItem"
        Me.IesireToolStripMenuItem.Size = New System.Drawing.Size(60, 22)
        Me.IesireToolStripMenuItem.Text = "&Ieşire"
        '
        'NomenclatoareToolStripMenuItem
        '
        Me.NomenclatoareToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClientiToolStripMenuItem, Me.FurnizoriToolStripMenuItem, Me.PersoaneDeContactToolStripMenuItem, Me.DelegatiToolStripMenuItem, Me.AngajatiToolStripMenuItem, Me.ProduseServiciiToolStripMenuItem, Me.ConturiBancareToolStripMenuItem})
        Me.NomenclatoareToolStripMenuItem.Name = "NomenclatoareToolStripMenuItem"
        Me.NomenclatoareToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.NomenclatoareToolStripMenuItem.Text = "&Nomenclatoare"
        '
        'ClientiToolStripMenuItem
        '
        Me.ClientiToolStripMenuItem.Name = "ClientiToolStripMenuItem"
        Me.ClientiToolStripMenuItem.Size = New System.Drawing.Size(60, 22)
        Me.ClientiToolStripMenuItem.Text = "&Clienţi"
        '
        'FurnizoriToolStripMenuItem
        '
        Me.FurnizoriToolStripMenuItem.Name = "FurnizoriToolStripMenuItem"
        Me.FurnizoriToolStripMenuItem.Size = New System.Drawing.Size(70, 22)
        Me.FurnizoriToolStripMenuItem.Text = "&Furnizori"
        '
        'PersoaneDeContactToolStripMenuItem
        '
        Me.PersoaneDeContactToolStripMenuItem.Name = "PersoaneDeContactToolStripMenuItem"
        Me.PersoaneDeContactToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.PersoaneDeContactToolStripMenuItem.Text = "&Persoane de contact"
        '
        'DelegatiToolStripMenuItem
        '
        Me.DelegatiToolStripMenuItem.Name = "DelegatiToolStripMenuItem"
        Me.DelegatiToolStripMenuItem.Size = New System.Drawing.Size(63, 22)
        Me.DelegatiToolStripMenuItem.Text = "&Delegaţi"
        '
        'AngajatiToolStripMenuItem
        '
        Me.AngajatiToolStripMenuItem.Name = "AngajatiToolStripMenuItem"
        Me.AngajatiToolStripMenuItem.Size = New System.Drawing.Size(63, 22)
        Me.AngajatiToolStripMenuItem.Text = "&Angajaţi"
        '
        'ProduseServiciiToolStripMenuItem
        '
        Me.ProduseServiciiToolStripMenuItem.Name = "ProduseServiciiToolStripMenuItem"
        Me.ProduseServiciiToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.ProduseServiciiToolStripMenuItem.Text = "P&roduse şi servicii"
        '
        'ConturiBancareToolStripMenuItem
        '
        Me.ConturiBancareToolStripMenuItem.Name = "ConturiBancareToolStripMenuItem"
        Me.ConturiBancareToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.ConturiBancareToolStripMenuItem.Text = "C&onturi bancare"
        '
        'RapoarteToolStripMenuItem
        '
        Me.RapoarteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FacturiToolStripMenuItem, Me.ProformeToolStripMenuItem, Me.ChitanteToolStripMenuItem, Me.AvizeToolStripMenuItem, Me.ComenziClientToolStripMenuItem, Me.InvoicesToolStripMenuItem, Me.ToolStripSeparator2, Me.ProduseSiServiciiFacturateToolStripMenuItem})
        Me.RapoarteToolStripMenuItem.Name = "RapoarteToolStripMenuItem"
        Me.RapoarteToolStripMenuItem.Size = New System.Drawing.Size(63, 22)
        Me.RapoarteToolStripMenuItem.Text = "&Rapoarte"
        '
        'FacturiToolStripMenuItem
        '
        Me.FacturiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FacturiEmiseToolStripMenuItem, Me.FacturiEmisePerCumparatorToolStripMenuItem, Me.FacturiEmisePerJudetToolStripMenuItem, Me.FacturiEmisePeValutaToolStripMenuItem, Me.FacturiEmisePerCumparatorSiValutaToolStripMenuItem, Me.FacturiAnulateToolStripMenuItem, Me.FacturiAnulatePerCumparatorToolStripMenuItem, Me.FacturiSiProformeEmisePerCumparatorToolStripMenuItem})
        Me.FacturiToolStripMenuItem.Name = "FacturiToolStripMenuItem"
        Me.FacturiToolStripMenuItem.Size = New System.Drawing.Size(60, 22)
        Me.FacturiToolStripMenuItem.Text = "&Facturi"
        '
        'FacturiEmiseToolStripMenuItem
        '
        Me.FacturiEmiseToolStripMenuItem.Name = "FacturiEmiseToolStripMenuItem"
        Me.FacturiEmiseToolStripMenuItem.Size = New System.Drawing.Size(91, 22)
        Me.FacturiEmiseToolStripMenuItem.Text = "Facturi emise"
        '
        'FacturiEmisePerCumparatorToolStripMenuItem
        '
        Me.FacturiEmisePerCumparatorToolStripMenuItem.Name = "FacturiEmisePerCumparatorToolStripMenuItem"
        Me.FacturiEmisePerCumparatorToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.FacturiEmisePerCumparatorToolStripMenuItem.Text = "Facturi emise per cumpărător"
        '
        'FacturiEmisePerJudetToolStripMenuItem
        '
        Me.FacturiEmisePerJudetToolStripMenuItem.Name = "FacturiEmisePerJudetToolStripMenuItem"
        Me.FacturiEmisePerJudetToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.FacturiEmisePerJudetToolStripMenuItem.Text = "Facturi emise per judeţ"
        '
        'FacturiEmisePeValutaToolStripMenuItem
        '
        Me.FacturiEmisePeValutaToolStripMenuItem.Name = "FacturiEmisePeValutaToolStripMenuItem"
        Me.FacturiEmisePeValutaToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.FacturiEmisePeValutaToolStripMenuItem.Text = "Facturi emise pe valută"
        '
        'FacturiEmisePerCumparatorSiValutaToolStripMenuItem
        '
        Me.FacturiEmisePerCumparatorSiValutaToolStripMenuItem.Name = "FacturiEmisePerCumparatorSiValutaToolStripMenuItem"
        Me.FacturiEmisePerCumparatorSiValutaToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.FacturiEmisePerCumparatorSiValutaToolStripMenuItem.Text = "Facturi emise per cumpărător şi valută"
        '
        'FacturiAnulateToolStripMenuItem
        '
        Me.FacturiAnulateToolStripMenuItem.Name = "FacturiAnulateToolStripMenuItem"
        Me.FacturiAnulateToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.FacturiAnulateToolStripMenuItem.Text = "Facturi anulate"
        '
        'FacturiAnulatePerCumparatorToolStripMenuItem
        '
        Me.FacturiAnulatePerCumparatorToolStripMenuItem.Name = "FacturiAnulatePerCumparatorToolStripMenuItem"
        Me.FacturiAnulatePerCumparatorToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.FacturiAnulatePerCumparatorToolStripMenuItem.Text = "Facturi anulate per cumpărător"
        '
        'FacturiSiProformeEmisePerCumparatorToolStripMenuItem
        '
        Me.FacturiSiProformeEmisePerCumparatorToolStripMenuItem.Name = "FacturiSiProformeEmisePerCumparatorToolStripMenuItem"
        Me.FacturiSiProformeEmisePerCumparatorToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.FacturiSiProformeEmisePerCumparatorToolStripMenuItem.Text = "Facturi şi proforme emise per cumpărător"
        '
        'ProformeToolStripMenuItem
        '
        Me.ProformeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProformeEmiseToolStripMenuItem})
        Me.ProformeToolStripMenuItem.Name = "ProformeToolStripMenuItem"
        Me.ProformeToolStripMenuItem.Size = New System.Drawing.Size(63, 22)
        Me.ProformeToolStripMenuItem.Text = "&Proforme"
        '
        'ProformeEmiseToolStripMenuItem
        '
        Me.ProformeEmiseToolStripMenuItem.Name = "ProformeEmiseToolStripMenuItem"
        Me.ProformeEmiseToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.ProformeEmiseToolStripMenuItem.Text = "Proforme emise"
        '
        'ChitanteToolStripMenuItem
        '
        Me.ChitanteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChitanteEmiseToolStripMenuItem, Me.ChitanteEmisePerCumparatorToolStripMenuItem, Me.ChitanteEmisePeValutaToolStripMenuItem, Me.ChitanteEmisePerCumparatorSiValutaToolStripMenuItem, Me.ChitanteAnulateToolStripMenuItem, Me.ChitanteAnulatePerCumparatorToolStripMenuItem})
        Me.ChitanteToolStripMenuItem.Name = "ChitanteToolStripMenuItem"
        Me.ChitanteToolStripMenuItem.Size = New System.Drawing.Size(63, 22)
        Me.ChitanteToolStripMenuItem.Text = "&Chitanţe"
        '
        'ChitanteEmiseToolStripMenuItem
        '
        Me.ChitanteEmiseToolStripMenuItem.Name = "ChitanteEmiseToolStripMenuItem"
        Me.ChitanteEmiseToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.ChitanteEmiseToolStripMenuItem.Text = "Chitanţe emise"
        '
        'ChitanteEmisePerCumparatorToolStripMenuItem
        '
        Me.ChitanteEmisePerCumparatorToolStripMenuItem.Name = "ChitanteEmisePerCumparatorToolStripMenuItem"
        Me.ChitanteEmisePerCumparatorToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ChitanteEmisePerCumparatorToolStripMenuItem.Text = "Chitanţe emise per cumpărător"
        '
        'ChitanteEmisePeValutaToolStripMenuItem
        '
        Me.ChitanteEmisePeValutaToolStripMenuItem.Name = "ChitanteEmisePeValutaToolStripMenuItem"
        Me.ChitanteEmisePeValutaToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ChitanteEmisePeValutaToolStripMenuItem.Text = "Chitanţe emise pe valută"
        '
        'ChitanteEmisePerCumparatorSiValutaToolStripMenuItem
        '
        Me.ChitanteEmisePerCumparatorSiValutaToolStripMenuItem.Name = "ChitanteEmisePerCumparatorSiValutaToolStripMenuItem"
        Me.ChitanteEmisePerCumparatorSiValutaToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.ChitanteEmisePerCumparatorSiValutaToolStripMenuItem.Text = "Chitanţe emise per cumpărător şi valută"
        '
        'ChitanteAnulateToolStripMenuItem
        '
        Me.ChitanteAnulateToolStripMenuItem.Name = "ChitanteAnulateToolStripMenuItem"
        Me.ChitanteAnulateToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.ChitanteAnulateToolStripMenuItem.Text = "Chitanţe anulate"
        '
        'ChitanteAnulatePerCumparatorToolStripMenuItem
        '
        Me.ChitanteAnulatePerCumparatorToolStripMenuItem.Name = "ChitanteAnulatePerCumparatorToolStripMenuItem"
        Me.ChitanteAnulatePerCumparatorToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.ChitanteAnulatePerCumparatorToolStripMenuItem.Text = "Chitanţe anulate per cumpărător"
        '
        'AvizeToolStripMenuItem
        '
        Me.AvizeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AvizeEmiseToolStripMenuItem, Me.AvizeEmisePerCumparatorToolStripMenuItem, Me.AvizeAnulateToolStripMenuItem, Me.AvizeAnulatePerCumparatorToolStripMenuItem})
        Me.AvizeToolStripMenuItem.Name = "AvizeToolStripMenuItem"
        Me.AvizeToolStripMenuItem.Size = New System.Drawing.Size(60, 22)
        Me.AvizeToolStripMenuItem.Text = "&Avize"
        '
        'AvizeEmiseToolStripMenuItem
        '
        Me.AvizeEmiseToolStripMenuItem.Name = "AvizeEmiseToolStripMenuItem"
        Me.AvizeEmiseToolStripMenuItem.Size = New System.Drawing.Size(77, 22)
        Me.AvizeEmiseToolStripMenuItem.Text = "Avize emise"
        '
        'AvizeEmisePerCumparatorToolStripMenuItem
        '
        Me.AvizeEmisePerCumparatorToolStripMenuItem.Name = "AvizeEmisePerCumparatorToolStripMenuItem"
        Me.AvizeEmisePerCumparatorToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.AvizeEmisePerCumparatorToolStripMenuItem.Text = "Avize emise per cumpărător"
        '
        'AvizeAnulateToolStripMenuItem
        '
        Me.AvizeAnulateToolStripMenuItem.Name = "AvizeAnulateToolStripMenuItem"
        Me.AvizeAnulateToolStripMenuItem.Size = New System.Drawing.Size(91, 22)
        Me.AvizeAnulateToolStripMenuItem.Text = "Avize anulate"
        '
        'AvizeAnulatePerCumparatorToolStripMenuItem
        '
        Me.AvizeAnulatePerCumparatorToolStripMenuItem.Name = "AvizeAnulatePerCumparatorToolStripMenuItem"
        Me.AvizeAnulatePerCumparatorToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.AvizeAnulatePerCumparatorToolStripMenuItem.Text = "Avize anulate per cumpărător"
        '
        'ComenziClientToolStripMenuItem
        '
        Me.ComenziClientToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComenziClientEmiseToolStripMenuItem, Me.ComenziClientPerCumparatorToolStripMenuItem, Me.ComenziClientPeStatusToolStripMenuItem, Me.ComenziClientPerCumparatorSiStatusToolStripMenuItem})
        Me.ComenziClientToolStripMenuItem.Name = "ComenziClientToolStripMenuItem"
        Me.ComenziClientToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.ComenziClientToolStripMenuItem.Text = "C&omenzi client"
        '
        'ComenziClientEmiseToolStripMenuItem
        '
        Me.ComenziClientEmiseToolStripMenuItem.Name = "ComenziClientEmiseToolStripMenuItem"
        Me.ComenziClientEmiseToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.ComenziClientEmiseToolStripMenuItem.Text = "Comenzi client"
        '
        'ComenziClientPerCumparatorToolStripMenuItem
        '
        Me.ComenziClientPerCumparatorToolStripMenuItem.Name = "ComenziClientPerCumparatorToolStripMenuItem"
        Me.ComenziClientPerCumparatorToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ComenziClientPerCumparatorToolStripMenuItem.Text = "Comenzi client per cumpărător"
        '
        'ComenziClientPeStatusToolStripMenuItem
        '
        Me.ComenziClientPeStatusToolStripMenuItem.Name = "ComenziClientPeStatusToolStripMenuItem"
        Me.ComenziClientPeStatusToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ComenziClientPeStatusToolStripMenuItem.Text = "Comenzi client pe status"
        '
        'ComenziClientPerCumparatorSiStatusToolStripMenuItem
        '
        Me.ComenziClientPerCumparatorSiStatusToolStripMenuItem.Name = "ComenziClientPerCumparatorSiStatusToolStripMenuItem"
        Me.ComenziClientPerCumparatorSiStatusToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.ComenziClientPerCumparatorSiStatusToolStripMenuItem.Text = "Comenzi client per cumpărător şi status"
        '
        'InvoicesToolStripMenuItem
        '
        Me.InvoicesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InvoicesPeValutaToolStripMenuItem, Me.InvoicesPerClientSiValutaToolStripMenuItem})
        Me.InvoicesToolStripMenuItem.Name = "InvoicesToolStripMenuItem"
        Me.InvoicesToolStripMenuItem.Size = New System.Drawing.Size(63, 22)
        Me.InvoicesToolStripMenuItem.Text = "&Invoices"
        '
        'InvoicesPeValutaToolStripMenuItem
        '
        Me.InvoicesPeValutaToolStripMenuItem.Name = "InvoicesPeValutaToolStripMenuItem"
        Me.InvoicesPeValutaToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.InvoicesPeValutaToolStripMenuItem.Text = "Invoices pe valută"
        '
        'InvoicesPerClientSiValutaToolStripMenuItem
        '
        Me.InvoicesPerClientSiValutaToolStripMenuItem.Name = "InvoicesPerClientSiValutaToolStripMenuItem"
        Me.InvoicesPerClientSiValutaToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.InvoicesPerClientSiValutaToolStripMenuItem.Text = "Invoices per client şi valută"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 6)
        '
        'ProduseSiServiciiFacturateToolStripMenuItem
        '
        Me.ProduseSiServiciiFacturateToolStripMenuItem.Name = "ProduseSiServiciiFacturateToolStripMenuItem"
        Me.ProduseSiServiciiFacturateToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ProduseSiServiciiFacturateToolStripMenuItem.Text = "P&roduse şi servicii facturate"
        '
        'SituatiiToolStripMenuItem
        '
        Me.SituatiiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SituatieFacturiEmiseToolStripMenuItem, Me.SituatieFacturiFurnizoriToolStripMenuItem, Me.SituatieIncasariToolStripMenuItem, Me.SituatiePlatiToolStripMenuItem})
        Me.SituatiiToolStripMenuItem.Name = "SituatiiToolStripMenuItem"
        Me.SituatiiToolStripMenuItem.Size = New System.Drawing.Size(63, 22)
        Me.SituatiiToolStripMenuItem.Text = "&Situaţii"
        '
        'SituatieFacturiEmiseToolStripMenuItem
        '
        Me.SituatieFacturiEmiseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SituatieFacturiEmisePePerioadaToolStripMenuItem, Me.SituatieFacturiEmisePerCumparatorToolStripMenuItem, Me.SituatieFacturiEmisePeStatusToolStripMenuItem, Me.SituatieFacturiEmisePerCumparatorSiStatusToolStripMenuItem})
        Me.SituatieFacturiEmiseToolStripMenuItem.Name = "SituatieFacturiEmiseToolStripMenuItem"
        Me.SituatieFacturiEmiseToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.SituatieFacturiEmiseToolStripMenuItem.Text = "Situaţie facturi &emise"
        '
        'SituatieFacturiEmisePePerioadaToolStripMenuItem
        '
        Me.SituatieFacturiEmisePePerioadaToolStripMenuItem.Name = "SituatieFacturiEmisePePerioadaToolStripMenuItem"
        Me.SituatieFacturiEmisePePerioadaToolStripMenuItem.Size = New System.Drawing.Size(91, 22)
        Me.SituatieFacturiEmisePePerioadaToolStripMenuItem.Text = "Facturi emise"
        '
        'SituatieFacturiEmisePerCumparatorToolStripMenuItem
        '
        Me.SituatieFacturiEmisePerCumparatorToolStripMenuItem.Name = "SituatieFacturiEmisePerCumparatorToolStripMenuItem"
        Me.SituatieFacturiEmisePerCumparatorToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.SituatieFacturiEmisePerCumparatorToolStripMenuItem.Text = "Facturi emise per cumpărător"
        '
        'SituatieFacturiEmisePeStatusToolStripMenuItem
        '
        Me.SituatieFacturiEmisePeStatusToolStripMenuItem.Name = "SituatieFacturiEmisePeStatusToolStripMenuItem"
        Me.SituatieFacturiEmisePeStatusToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.SituatieFacturiEmisePeStatusToolStripMenuItem.Text = "Facturi emise pe status"
        '
        'SituatieFacturiEmisePerCumparatorSiStatusToolStripMenuItem
        '
        Me.SituatieFacturiEmisePerCumparatorSiStatusToolStripMenuItem.Name = "SituatieFacturiEmisePerCumparatorSiStatusToolStripMenuItem"
        Me.SituatieFacturiEmisePerCumparatorSiStatusToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.SituatieFacturiEmisePerCumparatorSiStatusToolStripMenuItem.Text = "Facturi emise per cumpărător şi status"
        '
        'SituatieFacturiFurnizoriToolStripMenuItem
        '
        Me.SituatieFacturiFurnizoriToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SituatieFacturiFurnizoriPePerioadaToolStripMenuItem, Me.SituatieFacturiFurnizoriPerFurnizorToolStripMenuItem, Me.SituatieFacturiFurnizoriPeStatusToolStripMenuItem, Me.SituatieFacturiFurnizoriPerFurnizorSiStatusToolStripMenuItem})
        Me.SituatieFacturiFurnizoriToolStripMenuItem.Name = "SituatieFacturiFurnizoriToolStripMenuItem"
        Me.SituatieFacturiFurnizoriToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SituatieFacturiFurnizoriToolStripMenuItem.Text = "Situaţie facturi &furnizori"
        '
        'SituatieFacturiFurnizoriPePerioadaToolStripMenuItem
        '
        Me.SituatieFacturiFurnizoriPePerioadaToolStripMenuItem.Name = "SituatieFacturiFurnizoriPePerioadaToolStripMenuItem"
        Me.SituatieFacturiFurnizoriPePerioadaToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.SituatieFacturiFurnizoriPePerioadaToolStripMenuItem.Text = "Facturi furnizori"
        '
        'SituatieFacturiFurnizoriPerFurnizorToolStripMenuItem
        '
        Me.SituatieFacturiFurnizoriPerFurnizorToolStripMenuItem.Name = "SituatieFacturiFurnizoriPerFurnizorToolStripMenuItem"
        Me.SituatieFacturiFurnizoriPerFurnizorToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.SituatieFacturiFurnizoriPerFurnizorToolStripMenuItem.Text = "Facturi furnizori per furnizor"
        '
        'SituatieFacturiFurnizoriPeStatusToolStripMenuItem
        '
        Me.SituatieFacturiFurnizoriPeStatusToolStripMenuItem.Name = "SituatieFacturiFurnizoriPeStatusToolStripMenuItem"
        Me.SituatieFacturiFurnizoriPeStatusToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SituatieFacturiFurnizoriPeStatusToolStripMenuItem.Text = "Facturi furnizori pe status"
        '
        'SituatieFacturiFurnizoriPerFurnizorSiStatusToolStripMenuItem
        '
        Me.SituatieFacturiFurnizoriPerFurnizorSiStatusToolStripMenuItem.Name = "SituatieFacturiFurnizoriPerFurnizorSiStatusToolStripMenuItem"
        Me.SituatieFacturiFurnizoriPerFurnizorSiStatusToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.SituatieFacturiFurnizoriPerFurnizorSiStatusToolStripMenuItem.Text = "Facturi furnizori per furnizor şi status"
        '
        'SituatieIncasariToolStripMenuItem
        '
        Me.SituatieIncasariToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SituatieIncasariPePerioadaToolStripMenuItem, Me.SituatieIncasariPerCumparatorToolStripMenuItem})
        Me.SituatieIncasariToolStripMenuItem.Name = "SituatieIncasariToolStripMenuItem"
        Me.SituatieIncasariToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.SituatieIncasariToolStripMenuItem.Text = "Situaţie &încasări"
        '
        'SituatieIncasariPePerioadaToolStripMenuItem
        '
        Me.SituatieIncasariPePerioadaToolStripMenuItem.Name = "SituatieIncasariPePerioadaToolStripMenuItem"
        Me.SituatieIncasariPePerioadaToolStripMenuItem.Size = New System.Drawing.Size(60, 22)
        Me.SituatieIncasariPePerioadaToolStripMenuItem.Text = "Încasări"
        '
        'SituatieIncasariPerCumparatorToolStripMenuItem
        '
        Me.SituatieIncasariPerCumparatorToolStripMenuItem.Name = "SituatieIncasariPerCumparatorToolStripMenuItem"
        Me.SituatieIncasariPerCumparatorToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.SituatieIncasariPerCumparatorToolStripMenuItem.Text = "Încasări per cumpărător"
        '
        'SituatiePlatiToolStripMenuItem
        '
        Me.SituatiePlatiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SituatiePlatiPePerioadaToolStripMenuItem, Me.SituatiePlatiPerFurnizorToolStripMenuItem})
        Me.SituatiePlatiToolStripMenuItem.Name = "SituatiePlatiToolStripMenuItem"
        Me.SituatiePlatiToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.SituatiePlatiToolStripMenuItem.Text = "Situaţie &plăţi"
        '
        'SituatiePlatiPePerioadaToolStripMenuItem
        '
        Me.SituatiePlatiPePerioadaToolStripMenuItem.Name = "SituatiePlatiPePerioadaToolStripMenuItem"
        Me.SituatiePlatiPePerioadaToolStripMenuItem.Size = New System.Drawing.Size(60, 22)
        Me.SituatiePlatiPePerioadaToolStripMenuItem.Text = "Plăţi"
        '
        'SituatiePlatiPerFurnizorToolStripMenuItem
        '
        Me.SituatiePlatiPerFurnizorToolStripMenuItem.Name = "SituatiePlatiPerFurnizorToolStripMenuItem"
        Me.SituatiePlatiPerFurnizorToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.SituatiePlatiPerFurnizorToolStripMenuItem.Text = "Plăţi per furnizor"
        '
        'GraficeToolStripMenuItem
        '
        Me.GraficeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GraficFacturiEmiseAnualToolStripMenuItem, Me.GraficFacturiEmiseAnualValutaToolStripMenuItem, Me.GraficFacturiEmiseSemestrialToolStripMenuItem, Me.GraficFacturiEmiseCuaternarToolStripMenuItem, Me.GraficFacturiEmiseTrimestrialToolStripMenuItem, Me.GraficFacturiEmiseBimestrialToolStripMenuItem, Me.GraficFaraTVAFacturiEmiseAnualToolStripMenuItem, Me.GraficTVAFacturiEmiseAnualToolStripMenuItem, Me.ToolStripSeparator3, Me.GraficChitanteEmiseAnualToolStripMenuItem, Me.GraficChitanteEmiseAnualValutaToolStripMenuItem})
        Me.GraficeToolStripMenuItem.Name = "GraficeToolStripMenuItem"
        Me.GraficeToolStripMenuItem.Size = New System.Drawing.Size(60, 22)
        Me.GraficeToolStripMenuItem.Text = "&Grafice"
        '
        'GraficFacturiEmiseAnualToolStripMenuItem
        '
        Me.GraficFacturiEmiseAnualToolStripMenuItem.Name = "GraficFacturiEmiseAnualToolStripMenuItem"
        Me.GraficFacturiEmiseAnualToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.GraficFacturiEmiseAnualToolStripMenuItem.Text = "Valoare facturi emise anual"
        '
        'GraficFacturiEmiseAnualValutaToolStripMenuItem
        '
        Me.GraficFacturiEmiseAnualValutaToolStripMenuItem.Name = "GraficFacturiEmiseAnualValutaToolStripMenuItem"
        Me.GraficFacturiEmiseAnualValutaToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.GraficFacturiEmiseAnualValutaToolStripMenuItem.Text = "Valoare facturi emise anual pe valută"
        '
        'GraficFacturiEmiseSemestrialToolStripMenuItem
        '
        Me.GraficFacturiEmiseSemestrialToolStripMenuItem.Name = "GraficFacturiEmiseSemestrialToolStripMenuItem"
        Me.GraficFacturiEmiseSemestrialToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.GraficFacturiEmiseSemestrialToolStripMenuItem.Text = "Valoare facturi emise semestrial"
        '
        'GraficFacturiEmiseCuaternarToolStripMenuItem
        '
        Me.GraficFacturiEmiseCuaternarToolStripMenuItem.Name = "GraficFacturiEmiseCuaternarToolStripMenuItem"
        Me.GraficFacturiEmiseCuaternarToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.GraficFacturiEmiseCuaternarToolStripMenuItem.Text = "Valoare facturi emise pe cuatrimestre"
        '
        'GraficFacturiEmiseTrimestrialToolStripMenuItem
        '
        Me.GraficFacturiEmiseTrimestrialToolStripMenuItem.Name = "GraficFacturiEmiseTrimestrialToolStripMenuItem"
        Me.GraficFacturiEmiseTrimestrialToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.GraficFacturiEmiseTrimestrialToolStripMenuItem.Text = "Valoare facturi emise trimestrial"
        '
        'GraficFacturiEmiseBimestrialToolStripMenuItem
        '
        Me.GraficFacturiEmiseBimestrialToolStripMenuItem.Name = "GraficFacturiEmiseBimestrialToolStripMenuItem"
        Me.GraficFacturiEmiseBimestrialToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.GraficFacturiEmiseBimestrialToolStripMenuItem.Text = "Valoare facturi emise bimestrial"
        '
        'GraficFaraTVAFacturiEmiseAnualToolStripMenuItem
        '
        Me.GraficFaraTVAFacturiEmiseAnualToolStripMenuItem.Name = "GraficFaraTVAFacturiEmiseAnualToolStripMenuItem"
        Me.GraficFaraTVAFacturiEmiseAnualToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.GraficFaraTVAFacturiEmiseAnualToolStripMenuItem.Text = "Valoare fără TVA facturi emise anual"
        '
        'GraficTVAFacturiEmiseAnualToolStripMenuItem
        '
        Me.GraficTVAFacturiEmiseAnualToolStripMenuItem.Name = "GraficTVAFacturiEmiseAnualToolStripMenuItem"
        Me.GraficTVAFacturiEmiseAnualToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.GraficTVAFacturiEmiseAnualToolStripMenuItem.Text = "Valoare TVA facturi emise anual"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 6)
        '
        'GraficChitanteEmiseAnualToolStripMenuItem
        '
        Me.GraficChitanteEmiseAnualToolStripMenuItem.Name = "GraficChitanteEmiseAnualToolStripMenuItem"
        Me.GraficChitanteEmiseAnualToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.GraficChitanteEmiseAnualToolStripMenuItem.Text = "Valoare chitanţe emise anual"
        '
        'GraficChitanteEmiseAnualValutaToolStripMenuItem
        '
        Me.GraficChitanteEmiseAnualValutaToolStripMenuItem.Name = "GraficChitanteEmiseAnualValutaToolStripMenuItem"
        Me.GraficChitanteEmiseAnualValutaToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.GraficChitanteEmiseAnualValutaToolStripMenuItem.Text = "Valoare chitanţe emise anual pe valută"
        '
        'InstrumenteToolStripMenuItem
        '
        Me.InstrumenteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FacturareMultiplaToolStripMenuItem, Me.CautareAvansataToolStripMenuItem, Me.ToolStripSeparator4, Me.UtilizatoriToolStripMenuItem, Me.JurnalActivitateToolStripMenuItem, Me.ToolStripSeparator5, Me.ActualizareAplicatieToolStripMenuItem})
        Me.InstrumenteToolStripMenuItem.Name = "InstrumenteToolStripMenuItem"
        Me.InstrumenteToolStripMenuItem.Size = New System.Drawing.Size(84, 22)
        Me.InstrumenteToolStripMenuItem.Text = "&Instrumente"
        '
        'FacturareMultiplaToolStripMenuItem
        '
        Me.FacturareMultiplaToolStripMenuItem.Name = "FacturareMultiplaToolStripMenuItem"
        Me.FacturareMultiplaToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.FacturareMultiplaToolStripMenuItem.Text = "&Facturare multiplă..."
        '
        'CautareAvansataToolStripMenuItem
        '
        Me.CautareAvansataToolStripMenuItem.Name = "CautareAvansataToolStripMenuItem"
        Me.CautareAvansataToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.CautareAvansataToolStripMenuItem.Text = "&Căutare avansată..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 6)
        '
        'UtilizatoriToolStripMenuItem
        '
        Me.UtilizatoriToolStripMenuItem.Name = "UtilizatoriToolStripMenuItem"
        Me.UtilizatoriToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.UtilizatoriToolStripMenuItem.Text = "&Utilizatori..."
        '
        'JurnalActivitateToolStripMenuItem
        '
        Me.JurnalActivitateToolStripMenuItem.Name = "JurnalActivitateToolStripMenuItem"
        Me.JurnalActivitateToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.JurnalActivitateToolStripMenuItem.Text = "&Jurnal activitate..."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 6)
        '
        'ActualizareAplicatieToolStripMenuItem
        '
        Me.ActualizareAplicatieToolStripMenuItem.Name = "ActualizareAplicatieToolStripMenuItem"
        Me.ActualizareAplicatieToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ActualizareAplicatieToolStripMenuItem.Text = "&Actualizare aplicaţie..."
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 24)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1000, 676)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DataGridView3)
        Me.TabPage1.Controls.Add(Me.ToolStrip2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(992, 650)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Facturi"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripDropDownButton1, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(986, 25)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton1.Text = "&Adaugă"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripButton2.Text = "&Modifică"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripButton3.Text = "A&nulează"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FacturaA4ToolStripMenuItem, Me.FacturaA5ToolStripMenuItem, Me.FacturaA7ToolStripMenuItem, Me.FacturaSiChitantaToolStripMenuItem})
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(82, 22)
        Me.ToolStripDropDownButton1.Text = "&Tipăreşte"
        '
        'FacturaA4ToolStripMenuItem
        '
        Me.FacturaA4ToolStripMenuItem.Name = "FacturaA4ToolStripMenuItem"
        Me.FacturaA4ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.FacturaA4ToolStripMenuItem.Text = "Format A4"
        '
        'FacturaA5ToolStripMenuItem
        '
        Me.FacturaA5ToolStripMenuItem.Name = "FacturaA5ToolStripMenuItem"
        Me.FacturaA5ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.FacturaA5ToolStripMenuItem.Text = "Format A5"
        '
        'FacturaA7ToolStripMenuItem
        '
        Me.FacturaA7ToolStripMenuItem.Name = "FacturaA7ToolStripMenuItem"
        Me.FacturaA7ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.FacturaA7ToolStripMenuItem.Text = "Format A7"
        '
        'FacturaSiChitantaToolStripMenuItem
        '
        Me.FacturaSiChitantaToolStripMenuItem.Name = "FacturaSiChitantaToolStripMenuItem"
        Me.FacturaSiChitantaToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.FacturaSiChitantaToolStripMenuItem.Text = "Factură şi chitanţă"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(84, 22)
        Me.ToolStripButton4.Text = "Exportă &PDF"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(105, 22)
        Me.ToolStripButton5.Text = "Trimite e-&mail"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(105, 22)
        Me.ToolStripButton6.Text = "Emite &chitanţă"
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SerieDataGridViewTextBoxColumn, Me.NumarDataGridViewTextBoxColumn, Me.DataDataGridViewTextBoxColumn, Me.Chk_DataScadentaDataGridViewCheckBoxColumn, Me.DataScadentaDataGridViewTextBoxColumn, Me.CumparatorDataGridViewTextBoxColumn, Me.NrRegComDataGridViewTextBoxColumn, Me.CIF_CNPDataGridViewTextBoxColumn, Me.SediulDataGridViewTextBoxColumn, Me.JudetulDataGridViewTextBoxColumn, Me.ContulDataGridViewTextBoxColumn, Me.BancaDataGridViewTextBoxColumn, Me.NumeDelegatDataGridViewTextBoxColumn, Me.SeriaBI_CIDataGridViewTextBoxColumn, Me.NumarBI_CIDataGridViewTextBoxColumn, Me.EliberatDeDataGridViewTextBoxColumn, Me.MijlocDeTranportDataGridViewTextBoxColumn, Me.NrMijlocDeTransportDataGridViewTextBoxColumn, Me.DataOraExpeditieDataGridViewTextBoxColumn, Me.ValoareFaraTVADataGridViewTextBoxColumn, Me.ValoareTVADataGridViewTextBoxColumn, Me.TotalDataGridViewTextBoxColumn, Me.MentiuniDataGridViewTextBoxColumn, Me.Chk_ChitantaDataGridViewCheckBoxColumn, Me.Numar_ChitantaDataGridViewTextBoxColumn, Me.Serie_ChitantaDataGridViewTextBoxColumn, Me.Data_ChitantaDataGridViewTextBoxColumn, Me.MonedaDataGridViewTextBoxColumn, Me.EchivalentaLEIDataGridViewTextBoxColumn, Me.IntocmitDeNumeleDataGridViewTextBoxColumn, Me.IntocmitDeTipActDataGridViewTextBoxColumn, Me.IntocmitDeActSeriaDataGridViewTextBoxColumn, Me.IntocmitDeActNumarDataGridViewTextBoxColumn, Me.IntocmitDeCNPDataGridViewTextBoxColumn, Me.StatusDataGridViewTextBoxColumn, Me.ModificatDeDataGridViewTextBoxColumn, Me.DataOraModificareDataGridViewTextBoxColumn, Me.FacturaIDDataGridViewTextBoxColumn})
        Me.DataGridView3.DataSource = Me.FacturiBindingSource
        Me.DataGridView3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView3.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView3.Location = New System.Drawing.Point(3, 28)
        Me.DataGridView3.MultiSelect = False
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.ReadOnly = True
        Me.DataGridView3.RowHeadersVisible = False
        Me.DataGridView3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView3.Size = New System.Drawing.Size(986, 619)
        Me.DataGridView3.TabIndex = 1
        '
        'SerieDataGridViewTextBoxColumn
        '
        Me.SerieDataGridViewTextBoxColumn.DataPropertyName = "Serie"
        Me.SerieDataGridViewTextBoxColumn.HeaderText = "Serie"
        Me.SerieDataGridViewTextBoxColumn.Name = "SerieDataGridViewTextBoxColumn"
        Me.SerieDataGridViewTextBoxColumn.ReadOnly = True
        '
        'NumarDataGridViewTextBoxColumn
        '
        Me.NumarDataGridViewTextBoxColumn.DataPropertyName = "Numar"
        Me.NumarDataGridViewTextBoxColumn.HeaderText = "Număr"
        Me.NumarDataGridViewTextBoxColumn.Name = "NumarDataGridViewTextBoxColumn"
        Me.NumarDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DataDataGridViewTextBoxColumn
        '
        Me.DataDataGridViewTextBoxColumn.DataPropertyName = "Data"
        DataGridViewCellStyle1.Format = "dd.MM.yyyy"
        Me.DataDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataDataGridViewTextBoxColumn.HeaderText = "Data"
        Me.DataDataGridViewTextBoxColumn.Name = "DataDataGridViewTextBoxColumn"
        Me.DataDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Chk_DataScadentaDataGridViewCheckBoxColumn
        '
        Me.Chk_DataScadentaDataGridViewCheckBoxColumn.DataPropertyName = "Chk_DataScadenta"
        Me.Chk_DataScadentaDataGridViewCheckBoxColumn.HeaderText = "Cu scadenţă"
        Me.Chk_DataScadentaDataGridViewCheckBoxColumn.Name = "Chk_DataScadentaDataGridViewCheckBoxColumn"
        Me.Chk_DataScadentaDataGridViewCheckBoxColumn.ReadOnly = True
        '
        'DataScadentaDataGridViewTextBoxColumn
        '
        Me.DataScadentaDataGridViewTextBoxColumn.DataPropertyName = "DataScadenta"
        DataGridViewCellStyle2.Format = "dd.MM.yyyy"
        Me.DataScadentaDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataScadentaDataGridViewTextBoxColumn.HeaderText = "Data scadenţei"
        Me.DataScadentaDataGridViewTextBoxColumn.Name = "DataScadentaDataGridViewTextBoxColumn"
        Me.DataScadentaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'CumparatorDataGridViewTextBoxColumn
        '
        Me.CumparatorDataGridViewTextBoxColumn.DataPropertyName = "Cumparator"
        Me.CumparatorDataGridViewTextBoxColumn.HeaderText = "Cumpărător"
        Me.CumparatorDataGridViewTextBoxColumn.Name = "CumparatorDataGridViewTextBoxColumn"
        Me.CumparatorDataGridViewTextBoxColumn.ReadOnly = True
        '
        'NrRegComDataGridViewTextBoxColumn
        '
        Me.NrRegComDataGridViewTextBoxColumn.DataPropertyName = "NrRegCom"
        Me.NrRegComDataGridViewTextBoxColumn.HeaderText = "Nr. Reg. Com."
        Me.NrRegComDataGridViewTextBoxColumn.Name = "NrRegComDataGridViewTextBoxColumn"
        Me.NrRegComDataGridViewTextBoxColumn.ReadOnly = True
        '
        'CIF_CNPDataGridViewTextBoxColumn
        '
        Me.CIF_CNPDataGridViewTextBoxColumn.DataPropertyName = "CIF_CNP"
        Me.CIF_CNPDataGridViewTextBoxColumn.HeaderText = "CIF/CNP"
        Me.CIF_CNPDataGridViewTextBoxColumn.Name = "CIF_CNPDataGridViewTextBoxColumn"
        Me.CIF_CNPDataGridViewTextBoxColumn.ReadOnly = True
        '
        'SediulDataGridViewTextBoxColumn
        '
        Me.SediulDataGridViewTextBoxColumn.DataPropertyName = "Sediul"
        Me.SediulDataGridViewTextBoxColumn.HeaderText = "Sediul"
        Me.SediulDataGridViewTextBoxColumn.Name = "SediulDataGridViewTextBoxColumn"
        Me.SediulDataGridViewTextBoxColumn.ReadOnly = True
        '
        'JudetulDataGridViewTextBoxColumn
        '
        Me.JudetulDataGridViewTextBoxColumn.DataPropertyName = "Judetul"
        Me.JudetulDataGridViewTextBoxColumn.HeaderText = "Judeţul"
        Me.JudetulDataGridViewTextBoxColumn.Name = "JudetulDataGridViewTextBoxColumn"
        Me.JudetulDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ContulDataGridViewTextBoxColumn
        '
        Me.ContulDataGridViewTextBoxColumn.DataPropertyName = "Contul"
        Me.ContulDataGridViewTextBoxColumn.HeaderText = "Contul"
        Me.ContulDataGridViewTextBoxColumn.Name = "ContulDataGridViewTextBoxColumn"
        Me.ContulDataGridViewTextBoxColumn.ReadOnly = True
        '
        'BancaDataGridViewTextBoxColumn
        '
        Me.BancaDataGridViewTextBoxColumn.DataPropertyName = "Banca"
        Me.BancaDataGridViewTextBoxColumn.HeaderText = "Banca"
        Me.BancaDataGridViewTextBoxColumn.Name = "BancaDataGridViewTextBoxColumn"
        Me.BancaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'NumeDelegatDataGridViewTextBoxColumn
        '
        Me.NumeDelegatDataGridViewTextBoxColumn.DataPropertyName = "NumeDelegat"
        Me.NumeDelegatDataGridViewTextBoxColumn.HeaderText = "Delegat"
        Me.NumeDelegatDataGridViewTextBoxColumn.Name = "NumeDelegatDataGridViewTextBoxColumn"
        Me.NumeDelegatDataGridViewTextBoxColumn.ReadOnly = True
        '
        'SeriaBI_CIDataGridViewTextBoxColumn
        '
        Me.SeriaBI_CIDataGridViewTextBoxColumn.DataPropertyName = "SeriaBI_CI"
        Me.SeriaBI_CIDataGridViewTextBoxColumn.HeaderText = "Seria BI/CI"
        Me.SeriaBI_CIDataGridViewTextBoxColumn.Name = "SeriaBI_CIDataGridViewTextBoxColumn"
        Me.SeriaBI_CIDataGridViewTextBoxColumn.ReadOnly = True
        '
        'NumarBI_CIDataGridViewTextBoxColumn
        '
        Me.NumarBI_CIDataGridViewTextBoxColumn.DataPropertyName = "NumarBI_CI"
        Me.NumarBI_CIDataGridViewTextBoxColumn.HeaderText = "Număr BI/CI"
        Me.NumarBI_CIDataGridViewTextBoxColumn.Name = "NumarBI_CIDataGridViewTextBoxColumn"
        Me.NumarBI_CIDataGridViewTextBoxColumn.ReadOnly = True
        '
        'EliberatDeDataGridViewTextBoxColumn
        '
        Me.EliberatDeDataGridViewTextBoxColumn.DataPropertyName = "EliberatDe"
        Me.EliberatDeDataGridViewTextBoxColumn.HeaderText = "Eliberat de"
        Me.EliberatDeDataGridViewTextBoxColumn.Name = "EliberatDeDataGridViewTextBoxColumn"
        Me.EliberatDeDataGridViewTextBoxColumn.ReadOnly = True
        '
        'MijlocDeTranportDataGridViewTextBoxColumn
        '
        Me.MijlocDeTranportDataGridViewTextBoxColumn.DataPropertyName = "MijlocDeTranport"
        Me.MijlocDeTranportDataGridViewTextBoxColumn.HeaderText = "Mijloc de transport"
        Me.MijlocDeTranportDataGridViewTextBoxColumn.Name = "MijlocDeTranportDataGridViewTextBoxColumn"
        Me.MijlocDeTranportDataGridViewTextBoxColumn.ReadOnly = True
        '
        'NrMijlocDeTransportDataGridViewTextBoxColumn
        '
        Me.NrMijlocDeTransportDataGridViewTextBoxColumn.DataPropertyName = "NrMijlocDeTransport"
        Me.NrMijlocDeTransportDataGridViewTextBoxColumn.HeaderText = "Nr. mijloc de transport"
        Me.NrMijlocDeTransportDataGridViewTextBoxColumn.Name = "NrMijlocDeTransportDataGridViewTextBoxColumn"
        Me.NrMijlocDeTransportDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DataOraExpeditieDataGridViewTextBoxColumn
        '
        Me.DataOraExpeditieDataGridViewTextBoxColumn.DataPropertyName = "DataOraExpeditie"
        DataGridViewCellStyle3.Format = "dd.MM.yyyy HH:mm"
        Me.DataOraExpeditieDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataOraExpeditieDataGridViewTextBoxColumn.HeaderText = "Data expediţiei"
        Me.DataOraExpeditieDataGridViewTextBoxColumn.Name = "DataOraExpeditieDataGridViewTextBoxColumn"
        Me.DataOraExpeditieDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ValoareFaraTVADataGridViewTextBoxColumn
        '
        Me.ValoareFaraTVADataGridViewTextBoxColumn.DataPropertyName = "ValoareFaraTVA"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        Me.ValoareFaraTVADataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.ValoareFaraTVADataGridViewTextBoxColumn.HeaderText = "Valoare fără TVA"
        Me.ValoareFaraTVADataGridViewTextBoxColumn.Name = "ValoareFaraTVADataGridViewTextBoxColumn"
        Me.ValoareFaraTVADataGridViewTextBoxColumn.ReadOnly = True
        '
        'ValoareTVADataGridViewTextBoxColumn
        '
        Me.ValoareTVADataGridViewTextBoxColumn.DataPropertyName = "ValoareTVA"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.ValoareTVADataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.ValoareTVADataGridViewTextBoxColumn.HeaderText = "Valoare TVA"
        Me.ValoareTVADataGridViewTextBoxColumn.Name = "ValoareTVADataGridViewTextBoxColumn"
        Me.ValoareTVADataGridViewTextBoxColumn.ReadOnly = True
        '
        'TotalDataGridViewTextBoxColumn
        '
        Me.TotalDataGridViewTextBoxColumn.DataPropertyName = "Total"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        Me.TotalDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.TotalDataGridViewTextBoxColumn.HeaderText = "Total"
        Me.TotalDataGridViewTextBoxColumn.Name = "TotalDataGridViewTextBoxColumn"
        Me.TotalDataGridViewTextBoxColumn.ReadOnly = True
        '
        'MentiuniDataGridViewTextBoxColumn
        '
        Me.MentiuniDataGridViewTextBoxColumn.DataPropertyName = "Mentiuni"
        Me.MentiuniDataGridViewTextBoxColumn.HeaderText = "Menţiuni"
        Me.MentiuniDataGridViewTextBoxColumn.Name = "MentiuniDataGridViewTextBoxColumn"
        Me.MentiuniDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Chk_ChitantaDataGridViewCheckBoxColumn
        '
        Me.Chk_ChitantaDataGridViewCheckBoxColumn.DataPropertyName = "Chk_Chitanta"
        Me.Chk_ChitantaDataGridViewCheckBoxColumn.HeaderText = "Cu chitanţă"
        Me.Chk_ChitantaDataGridViewCheckBoxColumn.Name = "Chk_ChitantaDataGridViewCheckBoxColumn"
        Me.Chk_ChitantaDataGridViewCheckBoxColumn.ReadOnly = True
        '
        'Numar_ChitantaDataGridViewTextBoxColumn
        '
        Me.Numar_ChitantaDataGridViewTextBoxColumn.DataPropertyName = "Numar_Chitanta"
        Me.Numar_ChitantaDataGridViewTextBoxColumn.HeaderText = "Număr chitanţă"
        Me.Numar_ChitantaDataGridViewTextBoxColumn.Name = "Numar_ChitantaDataGridViewTextBoxColumn"
        Me.Numar_ChitantaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Serie_ChitantaDataGridViewTextBoxColumn
        '
        Me.Serie_ChitantaDataGridViewTextBoxColumn.DataPropertyName = "Serie_Chitanta"
        Me.Serie_ChitantaDataGridViewTextBoxColumn.HeaderText = "Serie chitanţă"
        Me.Serie_ChitantaDataGridViewTextBoxColumn.Name = "Serie_ChitantaDataGridViewTextBoxColumn"
        Me.Serie_ChitantaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Data_ChitantaDataGridViewTextBoxColumn
        '
        Me.Data_ChitantaDataGridViewTextBoxColumn.DataPropertyName = "Data_Chitanta"
        DataGridViewCellStyle7.Format = "dd.MM.yyyy"
        Me.Data_ChitantaDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.Data_ChitantaDataGridViewTextBoxColumn.HeaderText = "Data chitanţei"
        Me.Data_ChitantaDataGridViewTextBoxColumn.Name = "Data_ChitantaDataGridViewTextBoxColumn"
        Me.Data_ChitantaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'MonedaDataGridViewTextBoxColumn
        '
        Me.MonedaDataGridViewTextBoxColumn.DataPropertyName = "Moneda"
        Me.MonedaDataGridViewTextBoxColumn.HeaderText = "Moneda"
        Me.MonedaDataGridViewTextBoxColumn.Name = "MonedaDataGridViewTextBoxColumn"
        Me.MonedaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'EchivalentaLEIDataGridViewTextBoxColumn
        '
        Me.EchivalentaLEIDataGridViewTextBoxColumn.DataPropertyName = "EchivalentaLEI"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        Me.EchivalentaLEIDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me.EchivalentaLEIDataGridViewTextBoxColumn.HeaderText = "Curs"
        Me.EchivalentaLEIDataGridViewTextBoxColumn.Name = "EchivalentaLEIDataGridViewTextBoxColumn"
        Me.EchivalentaLEIDataGridViewTextBoxColumn.ReadOnly = True
        '
        'IntocmitDeNumeleDataGridViewTextBoxColumn
        '
        Me.IntocmitDeNumeleDataGridViewTextBoxColumn.DataPropertyName = "IntocmitDeNumele"
        Me.IntocmitDeNumeleDataGridViewTextBoxColumn.HeaderText = "Întocmit de"
        Me.IntocmitDeNumeleDataGridViewTextBoxColumn.Name = "IntocmitDeNumeleDataGridViewTextBoxColumn"
        Me.IntocmitDeNumeleDataGridViewTextBoxColumn.ReadOnly = True
        '
        'IntocmitDeTipActDataGridViewTextBoxColumn
        '
        Me.IntocmitDeTipActDataGridViewTextBoxColumn.DataPropertyName = "IntocmitDeTipAct"
        Me.IntocmitDeTipActDataGridViewTextBoxColumn.HeaderText = "Tip act"
        Me.IntocmitDeTipActDataGridViewTextBoxColumn.Name = "IntocmitDeTipActDataGridViewTextBoxColumn"
        Me.IntocmitDeTipActDataGridViewTextBoxColumn.ReadOnly = True
        '
        'IntocmitDeActSeriaDataGridViewTextBoxColumn
        '
        Me.IntocmitDeActSeriaDataGridViewTextBoxColumn.DataPropertyName = "IntocmitDeActSeria"
        Me.IntocmitDeActSeriaDataGridViewTextBoxColumn.HeaderText = "Seria act"
        Me.IntocmitDeActSeriaDataGridViewTextBoxColumn.Name = "IntocmitDeActSeriaDataGridViewTextBoxColumn"
        Me.IntocmitDeActSeriaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'IntocmitDeActNumarDataGridViewTextBoxColumn
        '
        Me.IntocmitDeActNumarDataGridViewTextBoxColumn.DataPropertyName = "IntocmitDeActNumar"
        Me.IntocmitDeActNumarDataGridViewTextBoxColumn.HeaderText = "Număr act"
        Me.IntocmitDeActNumarDataGridViewTextBoxColumn.Name = "IntocmitDeActNumarDataGridViewTextBoxColumn"
        Me.IntocmitDeActNumarDataGridViewTextBoxColumn.ReadOnly = True
        '
        'IntocmitDeCNPDataGridViewTextBoxColumn
        '
        Me.IntocmitDeCNPDataGridViewTextBoxColumn.DataPropertyName = "IntocmitDeCNP"
        Me.IntocmitDeCNPDataGridViewTextBoxColumn.HeaderText = "CNP"
        Me.IntocmitDeCNPDataGridViewTextBoxColumn.Name = "IntocmitDeCNPDataGridViewTextBoxColumn"
        Me.IntocmitDeCNPDataGridViewTextBoxColumn.ReadOnly = True
        '
        'StatusDataGridViewTextBoxColumn
        '
        Me.StatusDataGridViewTextBoxColumn.DataPropertyName = "Status"
        Me.StatusDataGridViewTextBoxColumn.HeaderText = "Status"
        Me.StatusDataGridViewTextBoxColumn.Name = "StatusDataGridViewTextBoxColumn"
        Me.StatusDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ModificatDeDataGridViewTextBoxColumn
        '
        Me.ModificatDeDataGridViewTextBoxColumn.DataPropertyName = "ModificatDe"
        Me.ModificatDeDataGridViewTextBoxColumn.HeaderText = "Modificat de"
        Me.ModificatDeDataGridViewTextBoxColumn.Name = "ModificatDeDataGridViewTextBoxColumn"
        Me.ModificatDeDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DataOraModificareDataGridViewTextBoxColumn
        '
        Me.DataOraModificareDataGridViewTextBoxColumn.DataPropertyName = "DataOraModificare"
        DataGridViewCellStyle9.Format = "dd.MM.yyyy HH:mm"
        Me.DataOraModificareDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataOraModificareDataGridViewTextBoxColumn.HeaderText = "Data modificării"
        Me.DataOraModificareDataGridViewTextBoxColumn.Name = "DataOraModificareDataGridViewTextBoxColumn"
        Me.DataOraModificareDataGridViewTextBoxColumn.ReadOnly = True
        '
        'FacturaIDDataGridViewTextBoxColumn
        '
        Me.FacturaIDDataGridViewTextBoxColumn.DataPropertyName = "FacturaID"
        Me.FacturaIDDataGridViewTextBoxColumn.HeaderText = "FacturaID"
        Me.FacturaIDDataGridViewTextBoxColumn.Name = "FacturaIDDataGridViewTextBoxColumn"
        Me.FacturaIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.FacturaIDDataGridViewTextBoxColumn.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DataGridView2)
        Me.TabPage2.Controls.Add(Me.ToolStrip3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(992, 650)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Proforme"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolStripDropDownButton2, Me.ToolStripButton10, Me.ToolStripButton11})
        Me.ToolStrip3.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(986, 25)
        Me.ToolStrip3.TabIndex = 0
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton7.Text = "&Adaugă"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripButton8.Text = "&Modifică"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton9.Text = "Ş&terge"
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProformaA4ToolStripMenuItem, Me.ProformaA5ToolStripMenuItem, Me.ProformaA7ToolStripMenuItem})
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Size = New System.Drawing.Size(82, 22)
        Me.ToolStripDropDownButton2.Text = "&Tipăreşte"
        '
        'ProformaA4ToolStripMenuItem
        '
        Me.ProformaA4ToolStripMenuItem.Name = "ProformaA4ToolStripMenuItem"
        Me.ProformaA4ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ProformaA4ToolStripMenuItem.Text = "Format A4"
        '
        'ProformaA5ToolStripMenuItem
        '
        Me.ProformaA5ToolStripMenuItem.Name = "ProformaA5ToolStripMenuItem"
        Me.ProformaA5ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ProformaA5ToolStripMenuItem.Text = "Format A5"
        '
        'ProformaA7ToolStripMenuItem
        '
        Me.ProformaA7ToolStripMenuItem.Name = "ProformaA7ToolStripMenuItem"
        Me.ProformaA7ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ProformaA7ToolStripMenuItem.Text = "Format A7"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(84, 22)
        Me.ToolStripButton10.Text = "Exportă &PDF"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(105, 22)
        Me.ToolStripButton11.Text = "Trimite e-&mail"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NumarDataGridViewTextBoxColumn1, Me.DataDataGridViewTextBoxColumn1, Me.Chk_DataScadentaDataGridViewCheckBoxColumn1, Me.DataScadentaDataGridViewTextBoxColumn1, Me.CumparatorDataGridViewTextBoxColumn1, Me.NrRegComDataGridViewTextBoxColumn1, Me.CIF_CNPDataGridViewTextBoxColumn1, Me.SediulDataGridViewTextBoxColumn1, Me.JudetulDataGridViewTextBoxColumn1, Me.ContulDataGridViewTextBoxColumn1, Me.BancaDataGridViewTextBoxColumn1, Me.NumeDelegatDataGridViewTextBoxColumn1, Me.SeriaBI_CIDataGridViewTextBoxColumn1, Me.NumarBI_CIDataGridViewTextBoxColumn1, Me.EliberatDataGridViewTextBoxColumn, Me.MijlocDeTranportDataGridViewTextBoxColumn1, Me.NrMijlocDeTransportDataGridViewTextBoxColumn1, Me.DataOraExpeditieDataGridViewTextBoxColumn1, Me.ValoareFaraTVADataGridViewTextBoxColumn1, Me.ValoareTVADataGridViewTextBoxColumn1, Me.TotalDataGridViewTextBoxColumn1, Me.MentiuniDataGridViewTextBoxColumn1, Me.MonedaDataGridViewTextBoxColumn1, Me.EchivalentaLeiDataGridViewTextBoxColumn1, Me.IntocmitDeNumeleDataGridViewTextBoxColumn1, Me.IntocmitDeTipActDataGridViewTextBoxColumn1, Me.IntocmitDeActSeriaDataGridViewTextBoxColumn1, Me.IntocmitDeActNumarDataGridViewTextBoxColumn1, Me.IntocmitDeCNPDataGridViewTextBoxColumn1, Me.ModificatDeDataGridViewTextBoxColumn1, Me.DataOraModificareDataGridViewTextBoxColumn1, Me.ProformaIDDataGridViewTextBoxColumn})
        Me.DataGridView2.DataSource = Me.ProformeBindingSource
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView2.Location = New System.Drawing.Point(3, 28)
        Me.DataGridView2.MultiSelect = False
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.Size = New System.Drawing.Size(986, 619)
        Me.DataGridView2.TabIndex = 1
        '
        'NumarDataGridViewTextBoxColumn1
        '
        Me.NumarDataGridViewTextBoxColumn1.DataPropertyName = "Numar"
        Me.NumarDataGridViewTextBoxColumn1.HeaderText = "Număr"
        Me.NumarDataGridViewTextBoxColumn1.Name = "NumarDataGridViewTextBoxColumn1"
        Me.NumarDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataDataGridViewTextBoxColumn1
        '
        Me.DataDataGridViewTextBoxColumn1.DataPropertyName = "Data"
        DataGridViewCellStyle10.Format = "dd.MM.yyyy"
        Me.DataDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataDataGridViewTextBoxColumn1.HeaderText = "Data"
        Me.DataDataGridViewTextBoxColumn1.Name = "DataDataGridViewTextBoxColumn1"
        Me.DataDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'Chk_DataScadentaDataGridViewCheckBoxColumn1
        '
        Me.Chk_DataScadentaDataGridViewCheckBoxColumn1.DataPropertyName = "Chk_DataScadenta"
        Me.Chk_DataScadentaDataGridViewCheckBoxColumn1.HeaderText = "Cu scadenţă"
        Me.Chk_DataScadentaDataGridViewCheckBoxColumn1.Name = "Chk_DataScadentaDataGridViewCheckBoxColumn1"
        Me.Chk_DataScadentaDataGridViewCheckBoxColumn1.ReadOnly = True
        '
        'DataScadentaDataGridViewTextBoxColumn1
        '
        Me.DataScadentaDataGridViewTextBoxColumn1.DataPropertyName = "DataScadenta"
        DataGridViewCellStyle11.Format = "dd.MM.yyyy"
        Me.DataScadentaDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataScadentaDataGridViewTextBoxColumn1.HeaderText = "Data scadenţei"
        Me.DataScadentaDataGridViewTextBoxColumn1.Name = "DataScadentaDataGridViewTextBoxColumn1"
        Me.DataScadentaDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'CumparatorDataGridViewTextBoxColumn1
        '
        Me.CumparatorDataGridViewTextBoxColumn1.DataPropertyName = "Cumparator"
        Me.CumparatorDataGridViewTextBoxColumn1.HeaderText = "Cumpărător"
        Me.CumparatorDataGridViewTextBoxColumn1.Name = "CumparatorDataGridViewTextBoxColumn1"
        Me.CumparatorDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'NrRegComDataGridViewTextBoxColumn1
        '
        Me.NrRegComDataGridViewTextBoxColumn1.DataPropertyName = "NrRegCom"
        Me.NrRegComDataGridViewTextBoxColumn1.HeaderText = "Nr. Reg. Com."
        Me.NrRegComDataGridViewTextBoxColumn1.Name = "NrRegComDataGridViewTextBoxColumn1"
        Me.NrRegComDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'CIF_CNPDataGridViewTextBoxColumn1
        '
        Me.CIF_CNPDataGridViewTextBoxColumn1.DataPropertyName = "CIF_CNP"
        Me.CIF_CNPDataGridViewTextBoxColumn1.HeaderText = "CIF/CNP"
        Me.CIF_CNPDataGridViewTextBoxColumn1.Name = "CIF_CNPDataGridViewTextBoxColumn1"
        Me.CIF_CNPDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'SediulDataGridViewTextBoxColumn1
        '
        Me.SediulDataGridViewTextBoxColumn1.DataPropertyName = "Sediul"
        Me.SediulDataGridViewTextBoxColumn1.HeaderText = "Sediul"
        Me.SediulDataGridViewTextBoxColumn1.Name = "SediulDataGridViewTextBoxColumn1"
        Me.SediulDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'JudetulDataGridViewTextBoxColumn1
        '
        Me.JudetulDataGridViewTextBoxColumn1.DataPropertyName = "Judetul"
        Me.JudetulDataGridViewTextBoxColumn1.HeaderText = "Judeţul"
        Me.JudetulDataGridViewTextBoxColumn1.Name = "JudetulDataGridViewTextBoxColumn1"
        Me.JudetulDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'ContulDataGridViewTextBoxColumn1
        '
        Me.ContulDataGridViewTextBoxColumn1.DataPropertyName = "Contul"
        Me.ContulDataGridViewTextBoxColumn1.HeaderText = "Contul"
        Me.ContulDataGridViewTextBoxColumn1.Name = "ContulDataGridViewTextBoxColumn1"
        Me.ContulDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'BancaDataGridViewTextBoxColumn1
        '
        Me.BancaDataGridViewTextBoxColumn1.DataPropertyName = "Banca"
        Me.BancaDataGridViewTextBoxColumn1.HeaderText = "Banca"
        Me.BancaDataGridViewTextBoxColumn1.Name = "BancaDataGridViewTextBoxColumn1"
        Me.BancaDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'NumeDelegatDataGridViewTextBoxColumn1
        '
        Me.NumeDelegatDataGridViewTextBoxColumn1.DataPropertyName = "NumeDelegat"
        Me.NumeDelegatDataGridViewTextBoxColumn1.HeaderText = "Delegat"
        Me.NumeDelegatDataGridViewTextBoxColumn1.Name = "NumeDelegatDataGridViewTextBoxColumn1"
        Me.NumeDelegatDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'SeriaBI_CIDataGridViewTextBoxColumn1
        '
        Me.SeriaBI_CIDataGridViewTextBoxColumn1.DataPropertyName = "SeriaBI_CI"
        Me.SeriaBI_CIDataGridViewTextBoxColumn1.HeaderText = "Seria BI/CI"
        Me.SeriaBI_CIDataGridViewTextBoxColumn1.Name = "SeriaBI_CIDataGridViewTextBoxColumn1"
        Me.SeriaBI_CIDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'NumarBI_CIDataGridViewTextBoxColumn1
        '
        Me.NumarBI_CIDataGridViewTextBoxColumn1.DataPropertyName = "NumarBI_CI"
        Me.NumarBI_CIDataGridViewTextBoxColumn1.HeaderText = "Număr BI/CI"
        Me.NumarBI_CIDataGridViewTextBoxColumn1.Name = "NumarBI_CIDataGridViewTextBoxColumn1"
        Me.NumarBI_CIDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'EliberatDataGridViewTextBoxColumn
        '
        Me.EliberatDataGridViewTextBoxColumn.DataPropertyName = "Eliberat"
        Me.EliberatDataGridViewTextBoxColumn.HeaderText = "Eliberat de"
        Me.EliberatDataGridViewTextBoxColumn.Name = "EliberatDataGridViewTextBoxColumn"
        Me.EliberatDataGridViewTextBoxColumn.ReadOnly = True
        '
        'MijlocDeTranportDataGridViewTextBoxColumn1
        '
        Me.MijlocDeTranportDataGridViewTextBoxColumn1.DataPropertyName = "MijlocDeTranport"
        Me.MijlocDeTranportDataGridViewTextBoxColumn1.HeaderText = "Mijloc de transport"
        Me.MijlocDeTranportDataGridViewTextBoxColumn1.Name = "MijlocDeTranportDataGridViewTextBoxColumn1"
        Me.MijlocDeTranportDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'NrMijlocDeTransportDataGridViewTextBoxColumn1
        '
        Me.NrMijlocDeTransportDataGridViewTextBoxColumn1.DataPropertyName = "NrMijlocDeTransport"
        Me.NrMijlocDeTransportDataGridViewTextBoxColumn1.HeaderText = "Nr. mijloc de transport"
        Me.NrMijlocDeTransportDataGridViewTextBoxColumn1.Name = "NrMijlocDeTransportDataGridViewTextBoxColumn1"
        Me.NrMijlocDeTransportDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataOraExpeditieDataGridViewTextBoxColumn1
        '
        Me.DataOraExpeditieDataGridViewTextBoxColumn1.DataPropertyName = "DataOraExpeditie"
        DataGridViewCellStyle12.Format = "dd.MM.yyyy HH:mm"
        Me.DataOraExpeditieDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataOraExpeditieDataGridViewTextBoxColumn1.HeaderText = "Data expediţiei"
        Me.DataOraExpeditieDataGridViewTextBoxColumn1.Name = "DataOraExpeditieDataGridViewTextBoxColumn1"
        Me.DataOraExpeditieDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'ValoareFaraTVADataGridViewTextBoxColumn1
        '
        Me.ValoareFaraTVADataGridViewTextBoxColumn1.DataPropertyName = "ValoareFaraTVA"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        Me.ValoareFaraTVADataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle13
        Me.ValoareFaraTVADataGridViewTextBoxColumn1.HeaderText = "Valoare fără TVA"
        Me.ValoareFaraTVADataGridViewTextBoxColumn1.Name = "ValoareFaraTVADataGridViewTextBoxColumn1"
        Me.ValoareFaraTVADataGridViewTextBoxColumn1.ReadOnly = True
        '
        'ValoareTVADataGridViewTextBoxColumn1
        '
        Me.ValoareTVADataGridViewTextBoxColumn1.DataPropertyName = "ValoareTVA"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        Me.ValoareTVADataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle14
        Me.ValoareTVADataGridViewTextBoxColumn1.HeaderText = "Valoare TVA"
        Me.ValoareTVADataGridViewTextBoxColumn1.Name = "ValoareTVADataGridViewTextBoxColumn1"
        Me.ValoareTVADataGridViewTextBoxColumn1.ReadOnly = True
        '
        'TotalDataGridViewTextBoxColumn1
        '
        Me.TotalDataGridViewTextBoxColumn1.DataPropertyName = "Total"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        Me.TotalDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle15
        Me.TotalDataGridViewTextBoxColumn1.HeaderText = "Total"
        Me.TotalDataGridViewTextBoxColumn1.Name = "TotalDataGridViewTextBoxColumn1"
        Me.TotalDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'MentiuniDataGridViewTextBoxColumn1
        '
        Me.MentiuniDataGridViewTextBoxColumn1.DataPropertyName = "Mentiuni"
        Me.MentiuniDataGridViewTextBoxColumn1.HeaderText = "Menţiuni"
        Me.MentiuniDataGridViewTextBoxColumn1.Name = "MentiuniDataGridViewTextBoxColumn1"
        Me.MentiuniDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'MonedaDataGridViewTextBoxColumn1
        '
        Me.MonedaDataGridViewTextBoxColumn1.DataPropertyName = "Moneda"
        Me.MonedaDataGridViewTextBoxColumn1.HeaderText = "Moneda"
        Me.MonedaDataGridViewTextBoxColumn1.Name = "MonedaDataGridViewTextBoxColumn1"
        Me.MonedaDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'EchivalentaLeiDataGridViewTextBoxColumn1
        '
        Me.EchivalentaLeiDataGridViewTextBoxColumn1.DataPropertyName = "EchivalentaLei"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        Me.EchivalentaLeiDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle16
        Me.EchivalentaLeiDataGridViewTextBoxColumn1.HeaderText = "Curs"
        Me.EchivalentaLeiDataGridViewTextBoxColumn1.Name = "EchivalentaLeiDataGridViewTextBoxColumn1"
        Me.EchivalentaLeiDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'IntocmitDeNumeleDataGridViewTextBoxColumn1
        '
        Me.IntocmitDeNumeleDataGridViewTextBoxColumn1.DataPropertyName = "IntocmitDeNumele"
        Me.IntocmitDeNumeleDataGridViewTextBoxColumn1.HeaderText = "Întocmit de"
        Me.IntocmitDeNumeleDataGridViewTextBoxColumn1.Name = "IntocmitDeNumeleDataGridViewTextBoxColumn1"
        Me.IntocmitDeNumeleDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'IntocmitDeTipActDataGridViewTextBoxColumn1
        '
        Me.IntocmitDeTipActDataGridViewTextBoxColumn1.DataPropertyName = "IntocmitDeTipAct"
        Me.IntocmitDeTipActDataGridViewTextBoxColumn1.HeaderText = "Tip act"
        Me.IntocmitDeTipActDataGridViewTextBoxColumn1.Name = "IntocmitDeTipActDataGridViewTextBoxColumn1"
        Me.IntocmitDeTipActDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'IntocmitDeActSeriaDataGridViewTextBoxColumn1
        '
        Me.IntocmitDeActSeriaDataGridViewTextBoxColumn1.DataPropertyName = "IntocmitDeActSeria"
        Me.IntocmitDeActSeriaDataGridViewTextBoxColumn1.HeaderText = "Seria act"
        Me.IntocmitDeActSeriaDataGridViewTextBoxColumn1.Name = "IntocmitDeActSeriaDataGridViewTextBoxColumn1"
        Me.IntocmitDeActSeriaDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'IntocmitDeActNumarDataGridViewTextBoxColumn1
        '
        Me.IntocmitDeActNumarDataGridViewTextBoxColumn1.DataPropertyName = "IntocmitDeActNumar"
        Me.IntocmitDeActNumarDataGridViewTextBoxColumn1.HeaderText = "Număr act"
        Me.IntocmitDeActNumarDataGridViewTextBoxColumn1.Name = "IntocmitDeActNumarDataGridViewTextBoxColumn1"
        Me.IntocmitDeActNumarDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'IntocmitDeCNPDataGridViewTextBoxColumn1
        '
        Me.IntocmitDeCNPDataGridViewTextBoxColumn1.DataPropertyName = "IntocmitDeCNP"
        Me.IntocmitDeCNPDataGridViewTextBoxColumn1.HeaderText = "CNP"
        Me.IntocmitDeCNPDataGridViewTextBoxColumn1.Name = "IntocmitDeCNPDataGridViewTextBoxColumn1"
        Me.IntocmitDeCNPDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'ModificatDeDataGridViewTextBoxColumn1
        '
        Me.ModificatDeDataGridViewTextBoxColumn1.DataPropertyName = "ModificatDe"
        Me.ModificatDeDataGridViewTextBoxColumn1.HeaderText = "Modificat de"
        Me.ModificatDeDataGridViewTextBoxColumn1.Name = "ModificatDeDataGridViewTextBoxColumn1"
        Me.ModificatDeDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataOraModificareDataGridViewTextBoxColumn1
        '
        Me.DataOraModificareDataGridViewTextBoxColumn1.DataPropertyName = "DataOraModificare"
        DataGridViewCellStyle17.Format = "dd.MM.yyyy HH:mm"
        Me.DataOraModificareDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataOraModificareDataGridViewTextBoxColumn1.HeaderText = "Data modificării"
        Me.DataOraModificareDataGridViewTextBoxColumn1.Name = "DataOraModificareDataGridViewTextBoxColumn1"
        Me.DataOraModificareDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'ProformaIDDataGridViewTextBoxColumn
        '
        Me.ProformaIDDataGridViewTextBoxColumn.DataPropertyName = "ProformaID"
        Me.ProformaIDDataGridViewTextBoxColumn.HeaderText = "ProformaID"
        Me.ProformaIDDataGridViewTextBoxColumn.Name = "ProformaIDDataGridViewTextBoxColumn"
        Me.ProformaIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.ProformaIDDataGridViewTextBoxColumn.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.DataGridView4)
        Me.TabPage3.Controls.Add(Me.ToolStrip4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(992, 650)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Chitanţe"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ToolStrip4
        '
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton12, Me.ToolStripButton13, Me.ToolStripButton14, Me.ToolStripButton15, Me.ToolStripButton16, Me.ToolStripButton17})
        Me.ToolStrip4.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(986, 25)
        Me.ToolStrip4.TabIndex = 0
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton12.Text = "&Adaugă"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripButton13.Text = "&Modifică"
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripButton14.Text = "A&nulează"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripButton15.Text = "&Tipăreşte"
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(84, 22)
        Me.ToolStripButton16.Text = "Exportă &PDF"
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(105, 22)
        Me.ToolStripButton17.Text = "Trimite e-&mail"
        '
        'DataGridView4
        '
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.AllowUserToDeleteRows = False
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SerieDataGridViewTextBoxColumn1, Me.NumarDataGridViewTextBoxColumn2, Me.DataDataGridViewTextBoxColumn2, Me.CumparatorDataGridViewTextBoxColumn2, Me.NrRegComDataGridViewTextBoxColumn2, Me.CIF_CNPDataGridViewTextBoxColumn2, Me.SediulDataGridViewTextBoxColumn2, Me.JudetulDataGridViewTextBoxColumn2, Me.SumaDataGridViewTextBoxColumn, Me.MonedaDataGridViewTextBoxColumn2, Me.EchivalentaLEIDataGridViewTextBoxColumn2, Me.ReprezentandDataGridViewTextBoxColumn, Me.StatusDataGridViewTextBoxColumn1, Me.ModificatDeDataGridViewTextBoxColumn2, Me.DataOraModificareDataGridViewTextBoxColumn2, Me.ChitantaIDDataGridViewTextBoxColumn})
        Me.DataGridView4.DataSource = Me.ChitanteBindingSource
        Me.DataGridView4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView4.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView4.Location = New System.Drawing.Point(3, 28)
        Me.DataGridView4.MultiSelect = False
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.ReadOnly = True
        Me.DataGridView4.RowHeadersVisible = False
        Me.DataGridView4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView4.Size = New System.Drawing.Size(986, 619)
        Me.DataGridView4.TabIndex = 1
        '
        'SerieDataGridViewTextBoxColumn1
        '
        Me.SerieDataGridViewTextBoxColumn1.DataPropertyName = "Serie"
        Me.SerieDataGridViewTextBoxColumn1.HeaderText = "Serie"
        Me.SerieDataGridViewTextBoxColumn1.Name = "SerieDataGridViewTextBoxColumn1"
        Me.SerieDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'NumarDataGridViewTextBoxColumn2
        '
        Me.NumarDataGridViewTextBoxColumn2.DataPropertyName = "Numar"
        Me.NumarDataGridViewTextBoxColumn2.HeaderText = "Număr"
        Me.NumarDataGridViewTextBoxColumn2.Name = "NumarDataGridViewTextBoxColumn2"
        Me.NumarDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataDataGridViewTextBoxColumn2
        '
        Me.DataDataGridViewTextBoxColumn2.DataPropertyName = "Data"
        DataGridViewCellStyle18.Format = "dd.MM.yyyy"
        Me.DataDataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataDataGridViewTextBoxColumn2.HeaderText = "Data"
        Me.DataDataGridViewTextBoxColumn2.Name = "DataDataGridViewTextBoxColumn2"
        Me.DataDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'CumparatorDataGridViewTextBoxColumn2
        '
        Me.CumparatorDataGridViewTextBoxColumn2.DataPropertyName = "Cumparator"
        Me.CumparatorDataGridViewTextBoxColumn2.HeaderText = "Cumpărător"
        Me.CumparatorDataGridViewTextBoxColumn2.Name = "CumparatorDataGridViewTextBoxColumn2"
        Me.CumparatorDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'NrRegComDataGridViewTextBoxColumn2
        '
        Me.NrRegComDataGridViewTextBoxColumn2.DataPropertyName = "NrRegCom"
        Me.NrRegComDataGridViewTextBoxColumn2.HeaderText = "Nr. Reg. Com."
        Me.NrRegComDataGridViewTextBoxColumn2.Name = "NrRegComDataGridViewTextBoxColumn2"
        Me.NrRegComDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'CIF_CNPDataGridViewTextBoxColumn2
        '
        Me.CIF_CNPDataGridViewTextBoxColumn2.DataPropertyName = "CIF_CNP"
        Me.CIF_CNPDataGridViewTextBoxColumn2.HeaderText = "CIF/CNP"
        Me.CIF_CNPDataGridViewTextBoxColumn2.Name = "CIF_CNPDataGridViewTextBoxColumn2"
        Me.CIF_CNPDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'SediulDataGridViewTextBoxColumn2
        '
        Me.SediulDataGridViewTextBoxColumn2.DataPropertyName = "Sediul"
        Me.SediulDataGridViewTextBoxColumn2.HeaderText = "Sediul"
        Me.SediulDataGridViewTextBoxColumn2.Name = "SediulDataGridViewTextBoxColumn2"
        Me.SediulDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'JudetulDataGridViewTextBoxColumn2
        '
        Me.JudetulDataGridViewTextBoxColumn2.DataPropertyName = "Judetul"
        Me.JudetulDataGridViewTextBoxColumn2.HeaderText = "Judeţul"
        Me.JudetulDataGridViewTextBoxColumn2.Name = "JudetulDataGridViewTextBoxColumn2"
        Me.JudetulDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'SumaDataGridViewTextBoxColumn
        '
        Me.SumaDataGridViewTextBoxColumn.DataPropertyName = "Suma"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        Me.SumaDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle19
        Me.SumaDataGridViewTextBoxColumn.HeaderText = "Suma"
        Me.SumaDataGridViewTextBoxColumn.Name = "SumaDataGridViewTextBoxColumn"
        Me.SumaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'MonedaDataGridViewTextBoxColumn2
        '
        Me.MonedaDataGridViewTextBoxColumn2.DataPropertyName = "Moneda"
        Me.MonedaDataGridViewTextBoxColumn2.HeaderText = "Moneda"
        Me.MonedaDataGridViewTextBoxColumn2.Name = "MonedaDataGridViewTextBoxColumn2"
        Me.MonedaDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'EchivalentaLEIDataGridViewTextBoxColumn2
        '
        Me.EchivalentaLEIDataGridViewTextBoxColumn2.DataPropertyName = "EchivalentaLEI"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N2"
        Me.EchivalentaLEIDataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle20
        Me.EchivalentaLEIDataGridViewTextBoxColumn2.HeaderText = "Curs"
        Me.EchivalentaLEIDataGridViewTextBoxColumn2.Name = "EchivalentaLEIDataGridViewTextBoxColumn2"
        Me.EchivalentaLEIDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'ReprezentandDataGridViewTextBoxColumn
        '
        Me.ReprezentandDataGridViewTextBoxColumn.DataPropertyName = "Reprezentand"
        Me.ReprezentandDataGridViewTextBoxColumn.HeaderText = "Reprezentând"
        Me.ReprezentandDataGridViewTextBoxColumn.Name = "ReprezentandDataGridViewTextBoxColumn"
        Me.ReprezentandDataGridViewTextBoxColumn.ReadOnly = True
        '
        'StatusDataGridViewTextBoxColumn1
        '
        Me.StatusDataGridViewTextBoxColumn1.DataPropertyName = "Status"
        Me.StatusDataGridViewTextBoxColumn1.HeaderText = "Status"
        Me.StatusDataGridViewTextBoxColumn1.Name = "StatusDataGridViewTextBoxColumn1"
        Me.StatusDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'ModificatDeDataGridViewTextBoxColumn2
        '
        Me.ModificatDeDataGridViewTextBoxColumn2.DataPropertyName = "ModificatDe"
        Me.ModificatDeDataGridViewTextBoxColumn2.HeaderText = "Modificat de"
        Me.ModificatDeDataGridViewTextBoxColumn2.Name = "ModificatDeDataGridViewTextBoxColumn2"
        Me.ModificatDeDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataOraModificareDataGridViewTextBoxColumn2
        '
        Me.DataOraModificareDataGridViewTextBoxColumn2.DataPropertyName = "DataOraModificare"
        DataGridViewCellStyle21.Format = "dd.MM.yyyy HH:mm"
        Me.DataOraModificareDataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataOraModificareDataGridViewTextBoxColumn2.HeaderText = "Data modificării"
        Me.DataOraModificareDataGridViewTextBoxColumn2.Name = "DataOraModificareDataGridViewTextBoxColumn2"
        Me.DataOraModificareDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'ChitantaIDDataGridViewTextBoxColumn
        '
        Me.ChitantaIDDataGridViewTextBoxColumn.DataPropertyName = "ChitantaID"
        Me.ChitantaIDDataGridViewTextBoxColumn.HeaderText = "ChitantaID"
        Me.ChitantaIDDataGridViewTextBoxColumn.Name = "ChitantaIDDataGridViewTextBoxColumn"
        Me.ChitantaIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.ChitantaIDDataGridViewTextBoxColumn.Visible = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.DataGridView10)
        Me.TabPage4.Controls.Add(Me.ToolStrip5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(992, 650)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Avize"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ToolStrip5
        '
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton18, Me.ToolStripButton19, Me.ToolStripButton20, Me.ToolStripDropDownButton3, Me.ToolStripButton21, Me.ToolStripButton22, Me.ToolStripButton67})
        Me.ToolStrip5.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.Size = New System.Drawing.Size(986, 25)
        Me.ToolStrip5.TabIndex = 0
        Me.ToolStrip5.Text = "ToolStrip5"
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton18.Text = "&Adaugă"
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripButton19.Text = "&Modifică"
        '
        'ToolStripButton20
        '
        Me.ToolStripButton20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton20.Name = "ToolStripButton20"
        Me.ToolStripButton20.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripButton20.Text = "A&nulează"
        '
        'ToolStripDropDownButton3
        '
        Me.ToolStripDropDownButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AvizA4ToolStripMenuItem, Me.AvizA5ToolStripMenuItem, Me.AvizA7ToolStripMenuItem})
        Me.ToolStripDropDownButton3.Name = "ToolStripDropDownButton3"
        Me.ToolStripDropDownButton3.Size = New System.Drawing.Size(82, 22)
        Me.ToolStripDropDownButton3.Text = "&Tipăreşte"
        '
        'AvizA4ToolStripMenuItem
        '
        Me.AvizA4ToolStripMenuItem.Name = "AvizA4ToolStripMenuItem"
        Me.AvizA4ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AvizA4ToolStripMenuItem.Text = "Format A4"
        '
        'AvizA5ToolStripMenuItem
        '
        Me.AvizA5ToolStripMenuItem.Name = "AvizA5ToolStripMenuItem"
        Me.AvizA5ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AvizA5ToolStripMenuItem.Text = "Format A5"
        '
        'AvizA7ToolStripMenuItem
        '
        Me.AvizA7ToolStripMenuItem.Name = "AvizA7ToolStripMenuItem"
        Me.AvizA7ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AvizA7ToolStripMenuItem.Text = "Format A7"
        '
        'ToolStripButton21
        '
        Me.ToolStripButton21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton21.Name = "ToolStripButton21"
        Me.ToolStripButton21.Size = New System.Drawing.Size(84, 22)
        Me.ToolStripButton21.Text = "Exportă &PDF"
        '
        'ToolStripButton22
        '
        Me.ToolStripButton22.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton22.Name = "ToolStripButton22"
        Me.ToolStripButton22.Size = New System.Drawing.Size(105, 22)
        Me.ToolStripButton22.Text = "Trimite e-&mail"
        '
        'ToolStripButton67
        '
        Me.ToolStripButton67.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton67.Name = "ToolStripButton67"
        Me.ToolStripButton67.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripButton67.Text = "Emite &factură"
        '
        'DataGridView10
        '
        Me.DataGridView10.AllowUserToAddRows = False
        Me.DataGridView10.AllowUserToDeleteRows = False
        Me.DataGridView10.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView10.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SerieDataGridViewTextBoxColumn2, Me.NumarDataGridViewTextBoxColumn3, Me.DataDataGridViewTextBoxColumn3, Me.CumparatorDataGridViewTextBoxColumn3, Me.NrRegComDataGridViewTextBoxColumn3, Me.CIF_CNPDataGridViewTextBoxColumn3, Me.SediulDataGridViewTextBoxColumn3, Me.JudetulDataGridViewTextBoxColumn3, Me.ContulDataGridViewTextBoxColumn2, Me.BancaDataGridViewTextBoxColumn2, Me.NumeDelegatDataGridViewTextBoxColumn2, Me.SeriaBI_CIDataGridViewTextBoxColumn2, Me.NumarBI_CIDataGridViewTextBoxColumn2, Me.EliberatDeDataGridViewTextBoxColumn1, Me.MijlocDeTranportDataGridViewTextBoxColumn2, Me.NrMijlocDeTransportDataGridViewTextBoxColumn2, Me.DataOraExpeditieDataGridViewTextBoxColumn2, Me.TotalDataGridViewTextBoxColumn2, Me.MentiuniDataGridViewTextBoxColumn2, Me.IntocmitDeNumeleDataGridViewTextBoxColumn2, Me.IntocmitDeTipActDataGridViewTextBoxColumn2, Me.IntocmitDeActSeriaDataGridViewTextBoxColumn2, Me.IntocmitDeActNumarDataGridViewTextBoxColumn2, Me.IntocmitDeCNPDataGridViewTextBoxColumn2, Me.StatusDataGridViewTextBoxColumn2, Me.ModificatDeDataGridViewTextBoxColumn3, Me.DataOraModificareDataGridViewTextBoxColumn3, Me.AvizIDDataGridViewTextBoxColumn})
        Me.DataGridView10.DataSource = Me.AvizeBindingSource
        Me.DataGridView10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView10.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView10.Location = New System.Drawing.Point(3, 28)
        Me.DataGridView10.MultiSelect = False
        Me.DataGridView10.Name = "DataGridView10"
        Me.DataGridView10.ReadOnly = True
        Me.DataGridView10.RowHeadersVisible = False
        Me.DataGridView10.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView10.Size = New System.Drawing.Size(986, 619)
        Me.DataGridView10.TabIndex = 1
        '
        'SerieDataGridViewTextBoxColumn2
        '
        Me.SerieDataGridViewTextBoxColumn2.DataPropertyName = "Serie"
        Me.SerieDataGridViewTextBoxColumn2.HeaderText = "Serie"
        Me.SerieDataGridViewTextBoxColumn2.Name = "SerieDataGridViewTextBoxColumn2"
        Me.SerieDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'NumarDataGridViewTextBoxColumn3
        '
        Me.NumarDataGridViewTextBoxColumn3.DataPropertyName = "Numar"
        Me.NumarDataGridViewTextBoxColumn3.HeaderText = "Număr"
        Me.NumarDataGridViewTextBoxColumn3.Name = "NumarDataGridViewTextBoxColumn3"
        Me.NumarDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataDataGridViewTextBoxColumn3
        '
        Me.DataDataGridViewTextBoxColumn3.DataPropertyName = "Data"
        DataGridViewCellStyle22.Format = "dd.MM.yyyy"
        Me.DataDataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataDataGridViewTextBoxColumn3.HeaderText = "Data"
        Me.DataDataGridViewTextBoxColumn3.Name = "DataDataGridViewTextBoxColumn3"
        Me.DataDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'CumparatorDataGridViewTextBoxColumn3
        '
        Me.CumparatorDataGridViewTextBoxColumn3.DataPropertyName = "Cumparator"
        Me.CumparatorDataGridViewTextBoxColumn3.HeaderText = "Cumpărător"
        Me.CumparatorDataGridViewTextBoxColumn3.Name = "CumparatorDataGridViewTextBoxColumn3"
        Me.CumparatorDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'NrRegComDataGridViewTextBoxColumn3
        '
        Me.NrRegComDataGridViewTextBoxColumn3.DataPropertyName = "NrRegCom"
        Me.NrRegComDataGridViewTextBoxColumn3.HeaderText = "Nr. Reg. Com."
        Me.NrRegComDataGridViewTextBoxColumn3.Name = "NrRegComDataGridViewTextBoxColumn3"
        Me.NrRegComDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'CIF_CNPDataGridViewTextBoxColumn3
        '
        Me.CIF_CNPDataGridViewTextBoxColumn3.DataPropertyName = "CIF_CNP"
        Me.CIF_CNPDataGridViewTextBoxColumn3.HeaderText = "CIF/CNP"
        Me.CIF_CNPDataGridViewTextBoxColumn3.Name = "CIF_CNPDataGridViewTextBoxColumn3"
        Me.CIF_CNPDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'SediulDataGridViewTextBoxColumn3
        '
        Me.SediulDataGridViewTextBoxColumn3.DataPropertyName = "Sediul"
        Me.SediulDataGridViewTextBoxColumn3.HeaderText = "Sediul"
        Me.SediulDataGridViewTextBoxColumn3.Name = "SediulDataGridViewTextBoxColumn3"
        Me.SediulDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'JudetulDataGridViewTextBoxColumn3
        '
        Me.JudetulDataGridViewTextBoxColumn3.DataPropertyName = "Judetul"
        Me.JudetulDataGridViewTextBoxColumn3.HeaderText = "Judeţul"
        Me.JudetulDataGridViewTextBoxColumn3.Name = "JudetulDataGridViewTextBoxColumn3"
        Me.JudetulDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'ContulDataGridViewTextBoxColumn2
        '
        Me.ContulDataGridViewTextBoxColumn2.DataPropertyName = "Contul"
        Me.ContulDataGridViewTextBoxColumn2.HeaderText = "Contul"
        Me.ContulDataGridViewTextBoxColumn2.Name = "ContulDataGridViewTextBoxColumn2"
        Me.ContulDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'BancaDataGridViewTextBoxColumn2
        '
        Me.BancaDataGridViewTextBoxColumn2.DataPropertyName = "Banca"
        Me.BancaDataGridViewTextBoxColumn2.HeaderText = "Banca"
        Me.BancaDataGridViewTextBoxColumn2.Name = "BancaDataGridViewTextBoxColumn2"
        Me.BancaDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'NumeDelegatDataGridViewTextBoxColumn2
        '
        Me.NumeDelegatDataGridViewTextBoxColumn2.DataPropertyName = "NumeDelegat"
        Me.NumeDelegatDataGridViewTextBoxColumn2.HeaderText = "Delegat"
        Me.NumeDelegatDataGridViewTextBoxColumn2.Name = "NumeDelegatDataGridViewTextBoxColumn2"
        Me.NumeDelegatDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'SeriaBI_CIDataGridViewTextBoxColumn2
        '
        Me.SeriaBI_CIDataGridViewTextBoxColumn2.DataPropertyName = "SeriaBI_CI"
        Me.SeriaBI_CIDataGridViewTextBoxColumn2.HeaderText = "Seria BI/CI"
        Me.SeriaBI_CIDataGridViewTextBoxColumn2.Name = "SeriaBI_CIDataGridViewTextBoxColumn2"
        Me.SeriaBI_CIDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'NumarBI_CIDataGridViewTextBoxColumn2
        '
        Me.NumarBI_CIDataGridViewTextBoxColumn2.DataPropertyName = "NumarBI_CI"
        Me.NumarBI_CIDataGridViewTextBoxColumn2.HeaderText = "Număr BI/CI"
        Me.NumarBI_CIDataGridViewTextBoxColumn2.Name = "NumarBI_CIDataGridViewTextBoxColumn2"
        Me.NumarBI_CIDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'EliberatDeDataGridViewTextBoxColumn1
        '
        Me.EliberatDeDataGridViewTextBoxColumn1.DataPropertyName = "EliberatDe"
        Me.EliberatDeDataGridViewTextBoxColumn1.HeaderText = "Eliberat de"
        Me.EliberatDeDataGridViewTextBoxColumn1.Name = "EliberatDeDataGridViewTextBoxColumn1"
        Me.EliberatDeDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'MijlocDeTranportDataGridViewTextBoxColumn2
        '
        Me.MijlocDeTranportDataGridViewTextBoxColumn2.DataPropertyName = "MijlocDeTranport"
        Me.MijlocDeTranportDataGridViewTextBoxColumn2.HeaderText = "Mijloc de transport"
        Me.MijlocDeTranportDataGridViewTextBoxColumn2.Name = "MijlocDeTranportDataGridViewTextBoxColumn2"
        Me.MijlocDeTranportDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'NrMijlocDeTransportDataGridViewTextBoxColumn2
        '
        Me.NrMijlocDeTransportDataGridViewTextBoxColumn2.DataPropertyName = "NrMijlocDeTransport"
        Me.NrMijlocDeTransportDataGridViewTextBoxColumn2.HeaderText = "Nr. mijloc de transport"
        Me.NrMijlocDeTransportDataGridViewTextBoxColumn2.Name = "NrMijlocDeTransportDataGridViewTextBoxColumn2"
        Me.NrMijlocDeTransportDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataOraExpeditieDataGridViewTextBoxColumn2
        '
        Me.DataOraExpeditieDataGridViewTextBoxColumn2.DataPropertyName = "DataOraExpeditie"
        DataGridViewCellStyle23.Format = "dd.MM.yyyy HH:mm"
        Me.DataOraExpeditieDataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataOraExpeditieDataGridViewTextBoxColumn2.HeaderText = "Data expediţiei"
        Me.DataOraExpeditieDataGridViewTextBoxColumn2.Name = "DataOraExpeditieDataGridViewTextBoxColumn2"
        Me.DataOraExpeditieDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'TotalDataGridViewTextBoxColumn2
        '
        Me.TotalDataGridViewTextBoxColumn2.DataPropertyName = "Total"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "N2"
        Me.TotalDataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle24
        Me.TotalDataGridViewTextBoxColumn2.HeaderText = "Total"
        Me.TotalDataGridViewTextBoxColumn2.Name = "TotalDataGridViewTextBoxColumn2"
        Me.TotalDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'MentiuniDataGridViewTextBoxColumn2
        '
        Me.MentiuniDataGridViewTextBoxColumn2.DataPropertyName = "Mentiuni"
        Me.MentiuniDataGridViewTextBoxColumn2.HeaderText = "Menţiuni"
        Me.MentiuniDataGridViewTextBoxColumn2.Name = "MentiuniDataGridViewTextBoxColumn2"
        Me.MentiuniDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'IntocmitDeNumeleDataGridViewTextBoxColumn2
        '
        Me.IntocmitDeNumeleDataGridViewTextBoxColumn2.DataPropertyName = "IntocmitDeNumele"
        Me.IntocmitDeNumeleDataGridViewTextBoxColumn2.HeaderText = "Întocmit de"
        Me.IntocmitDeNumeleDataGridViewTextBoxColumn2.Name = "IntocmitDeNumeleDataGridViewTextBoxColumn2"
        Me.IntocmitDeNumeleDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'IntocmitDeTipActDataGridViewTextBoxColumn2
        '
        Me.IntocmitDeTipActDataGridViewTextBoxColumn2.DataPropertyName = "IntocmitDeTipAct"
        Me.IntocmitDeTipActDataGridViewTextBoxColumn2.HeaderText = "Tip act"
        Me.IntocmitDeTipActDataGridViewTextBoxColumn2.Name = "IntocmitDeTipActDataGridViewTextBoxColumn2"
        Me.IntocmitDeTipActDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'IntocmitDeActSeriaDataGridViewTextBoxColumn2
        '
        Me.IntocmitDeActSeriaDataGridViewTextBoxColumn2.DataPropertyName = "IntocmitDeActSeria"
        Me.IntocmitDeActSeriaDataGridViewTextBoxColumn2.HeaderText = "Seria act"
        Me.IntocmitDeActSeriaDataGridViewTextBoxColumn2.Name = "IntocmitDeActSeriaDataGridViewTextBoxColumn2"
        Me.IntocmitDeActSeriaDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'IntocmitDeActNumarDataGridViewTextBoxColumn2
        '
        Me.IntocmitDeActNumarDataGridViewTextBoxColumn2.DataPropertyName = "IntocmitDeActNumar"
        Me.IntocmitDeActNumarDataGridViewTextBoxColumn2.HeaderText = "Număr act"
        Me.IntocmitDeActNumarDataGridViewTextBoxColumn2.Name = "IntocmitDeActNumarDataGridViewTextBoxColumn2"
        Me.IntocmitDeActNumarDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'IntocmitDeCNPDataGridViewTextBoxColumn2
        '
        Me.IntocmitDeCNPDataGridViewTextBoxColumn2.DataPropertyName = "IntocmitDeCNP"
        Me.IntocmitDeCNPDataGridViewTextBoxColumn2.HeaderText = "CNP"
        Me.IntocmitDeCNPDataGridViewTextBoxColumn2.Name = "IntocmitDeCNPDataGridViewTextBoxColumn2"
        Me.IntocmitDeCNPDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'StatusDataGridViewTextBoxColumn2
        '
        Me.StatusDataGridViewTextBoxColumn2.DataPropertyName = "Status"
        Me.StatusDataGridViewTextBoxColumn2.HeaderText = "Status"
        Me.StatusDataGridViewTextBoxColumn2.Name = "StatusDataGridViewTextBoxColumn2"
        Me.StatusDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'ModificatDeDataGridViewTextBoxColumn3
        '
        Me.ModificatDeDataGridViewTextBoxColumn3.DataPropertyName = "ModificatDe"
        Me.ModificatDeDataGridViewTextBoxColumn3.HeaderText = "Modificat de"
        Me.ModificatDeDataGridViewTextBoxColumn3.Name = "ModificatDeDataGridViewTextBoxColumn3"
        Me.ModificatDeDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataOraModificareDataGridViewTextBoxColumn3
        '
        Me.DataOraModificareDataGridViewTextBoxColumn3.DataPropertyName = "DataOraModificare"
        DataGridViewCellStyle25.Format = "dd.MM.yyyy HH:mm"
        Me.DataOraModificareDataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataOraModificareDataGridViewTextBoxColumn3.HeaderText = "Data modificării"
        Me.DataOraModificareDataGridViewTextBoxColumn3.Name = "DataOraModificareDataGridViewTextBoxColumn3"
        Me.DataOraModificareDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'AvizIDDataGridViewTextBoxColumn
        '
        Me.AvizIDDataGridViewTextBoxColumn.DataPropertyName = "AvizID"
        Me.AvizIDDataGridViewTextBoxColumn.HeaderText = "AvizID"
        Me.AvizIDDataGridViewTextBoxColumn.Name = "AvizIDDataGridViewTextBoxColumn"
        Me.AvizIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.AvizIDDataGridViewTextBoxColumn.Visible = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.DataGridView17)
        Me.TabPage5.Controls.Add(Me.ToolStrip6)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(992, 650)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Comenzi client"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'ToolStrip6
        '
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton23, Me.ToolStripButton24, Me.ToolStripButton25, Me.ToolStripButton26, Me.ToolStripButton27, Me.ToolStripButton28, Me.ToolStripButton29, Me.ToolStripButton68})
        Me.ToolStrip6.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.Size = New System.Drawing.Size(986, 25)
        Me.ToolStrip6.TabIndex = 0
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'ToolStripButton23
        '
        Me.ToolStripButton23.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton23.Name = "ToolStripButton23"
        Me.ToolStripButton23.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton23.Text = "&Adaugă"
        '
        'ToolStripButton24
        '
        Me.ToolStripButton24.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton24.Name = "ToolStripButton24"
        Me.ToolStripButton24.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripButton24.Text = "&Modifică"
        '
        'ToolStripButton25
        '
        Me.ToolStripButton25.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton25.Name = "ToolStripButton25"
        Me.ToolStripButton25.Size = New System.Drawing.Size(98, 22)
        Me.ToolStripButton25.Text = "&Emite din nou"
        '
        'ToolStripButton26
        '
        Me.ToolStripButton26.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton26.Name = "ToolStripButton26"
        Me.ToolStripButton26.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton26.Text = "Ş&terge"
        '
        'ToolStripButton27
        '
        Me.ToolStripButton27.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton27.Name = "ToolStripButton27"
        Me.ToolStripButton27.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripButton27.Text = "&Tipăreşte"
        '
        'ToolStripButton28
        '
        Me.ToolStripButton28.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton28.Name = "ToolStripButton28"
        Me.ToolStripButton28.Size = New System.Drawing.Size(84, 22)
        Me.ToolStripButton28.Text = "Exportă &PDF"
        '
        'ToolStripButton29
        '
        Me.ToolStripButton29.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton29.Name = "ToolStripButton29"
        Me.ToolStripButton29.Size = New System.Drawing.Size(105, 22)
        Me.ToolStripButton29.Text = "Trimite e-&mail"
        '
        'ToolStripButton68
        '
        Me.ToolStripButton68.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton68.Name = "ToolStripButton68"
        Me.ToolStripButton68.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripButton68.Text = "Emite &factură"
        '
        'DataGridView17
        '
        Me.DataGridView17.AllowUserToAddRows = False
        Me.DataGridView17.AllowUserToDeleteRows = False
        Me.DataGridView17.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView17.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.StatusDataGridViewTextBoxColumn3, Me.NumarDataGridViewTextBoxColumn4, Me.DataDataGridViewTextBoxColumn4, Me.TermenDeLivrare_ChkDataGridViewCheckBoxColumn, Me.TermenDeLivrareDataGridViewTextBoxColumn, Me.CumparatorDataGridViewTextBoxColumn4, Me.NrRegComDataGridViewTextBoxColumn4, Me.CIF_CNPDataGridViewTextBoxColumn4, Me.SediulDataGridViewTextBoxColumn4, Me.JudetulDataGridViewTextBoxColumn4, Me.ContulDataGridViewTextBoxColumn3, Me.BancaDataGridViewTextBoxColumn3, Me.TotalDataGridViewTextBoxColumn3, Me.MentiuniDataGridViewTextBoxColumn3, Me.ModificatDeDataGridViewTextBoxColumn4, Me.DataOraModificareDataGridViewTextBoxColumn4, Me.ComandaClientIDDataGridViewTextBoxColumn})
        Me.DataGridView17.DataSource = Me.ComenziClientBindingSource
        Me.DataGridView17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView17.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView17.Location = New System.Drawing.Point(3, 28)
        Me.DataGridView17.MultiSelect = False
        Me.DataGridView17.Name = "DataGridView17"
        Me.DataGridView17.ReadOnly = True
        Me.DataGridView17.RowHeadersVisible = False
        Me.DataGridView17.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView17.Size = New System.Drawing.Size(986, 619)
        Me.DataGridView17.TabIndex = 1
        '
        'StatusDataGridViewTextBoxColumn3
        '
        Me.StatusDataGridViewTextBoxColumn3.DataPropertyName = "Status"
        Me.StatusDataGridViewTextBoxColumn3.HeaderText = "Status"
        Me.StatusDataGridViewTextBoxColumn3.Name = "StatusDataGridViewTextBoxColumn3"
        Me.StatusDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'NumarDataGridViewTextBoxColumn4
        '
        Me.NumarDataGridViewTextBoxColumn4.DataPropertyName = "Numar"
        Me.NumarDataGridViewTextBoxColumn4.HeaderText = "Număr"
        Me.NumarDataGridViewTextBoxColumn4.Name = "NumarDataGridViewTextBoxColumn4"
        Me.NumarDataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataDataGridViewTextBoxColumn4
        '
        Me.DataDataGridViewTextBoxColumn4.DataPropertyName = "Data"
        DataGridViewCellStyle26.Format = "dd.MM.yyyy"
        Me.DataDataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataDataGridViewTextBoxColumn4.HeaderText = "Data"
        Me.DataDataGridViewTextBoxColumn4.Name = "DataDataGridViewTextBoxColumn4"
        Me.DataDataGridViewTextBoxColumn4.ReadOnly = True
        '
        'TermenDeLivrare_ChkDataGridViewCheckBoxColumn
        '
        Me.TermenDeLivrare_ChkDataGridViewCheckBoxColumn.DataPropertyName = "TermenDeLivrare_Chk"
        Me.TermenDeLivrare_ChkDataGridViewCheckBoxColumn.HeaderText = "Cu termen"
        Me.TermenDeLivrare_ChkDataGridViewCheckBoxColumn.Name = "TermenDeLivrare_ChkDataGridViewCheckBoxColumn"
        Me.TermenDeLivrare_ChkDataGridViewCheckBoxColumn.ReadOnly = True
        '
        'TermenDeLivrareDataGridViewTextBoxColumn
        '
        Me.TermenDeLivrareDataGridViewTextBoxColumn.DataPropertyName = "TermenDeLivrare"
        DataGridViewCellStyle27.Format = "dd.MM.yyyy"
        Me.TermenDeLivrareDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle27
        Me.TermenDeLivrareDataGridViewTextBoxColumn.HeaderText = "Termen de livrare"
        Me.TermenDeLivrareDataGridViewTextBoxColumn.Name = "TermenDeLivrareDataGridViewTextBoxColumn"
        Me.TermenDeLivrareDataGridViewTextBoxColumn.ReadOnly = True
        '
        'CumparatorDataGridViewTextBoxColumn4
        '
        Me.CumparatorDataGridViewTextBoxColumn4.DataPropertyName = "Cumparator"
        Me.CumparatorDataGridViewTextBoxColumn4.HeaderText = "Cumpărător"
        Me.CumparatorDataGridViewTextBoxColumn4.Name = "CumparatorDataGridViewTextBoxColumn4"
        Me.CumparatorDataGridViewTextBoxColumn4.ReadOnly = True
        '
        'NrRegComDataGridViewTextBoxColumn4
        '
        Me.NrRegComDataGridViewTextBoxColumn4.DataPropertyName = "NrRegCom"
        Me.NrRegComDataGridViewTextBoxColumn4.HeaderText = "Nr. Reg. Com."
        Me.NrRegComDataGridViewTextBoxColumn4.Name = "NrRegComDataGridViewTextBoxColumn4"
        Me.NrRegComDataGridViewTextBoxColumn4.ReadOnly = True
        '
        'CIF_CNPDataGridViewTextBoxColumn4
        '
        Me.CIF_CNPDataGridViewTextBoxColumn4.DataPropertyName = "CIF_CNP"
        Me.CIF_CNPDataGridViewTextBoxColumn4.HeaderText = "CIF/CNP"
        Me.CIF_CNPDataGridViewTextBoxColumn4.Name = "CIF_CNPDataGridViewTextBoxColumn4"
        Me.CIF_CNPDataGridViewTextBoxColumn4.ReadOnly = True
        '
        'SediulDataGridViewTextBoxColumn4
        '
        Me.SediulDataGridViewTextBoxColumn4.DataPropertyName = "Sediul"
        Me.SediulDataGridViewTextBoxColumn4.HeaderText = "Sediul"
        Me.SediulDataGridViewTextBoxColumn4.Name = "SediulDataGridViewTextBoxColumn4"
        Me.SediulDataGridViewTextBoxColumn4.ReadOnly = True
        '
        'JudetulDataGridViewTextBoxColumn4
        '
        Me.JudetulDataGridViewTextBoxColumn4.DataPropertyName = "Judetul"
        Me.JudetulDataGridViewTextBoxColumn4.HeaderText = "Judeţul"
        Me.JudetulDataGridViewTextBoxColumn4.Name = "JudetulDataGridViewTextBoxColumn4"
        Me.JudetulDataGridViewTextBoxColumn4.ReadOnly = True
        '
        'ContulDataGridViewTextBoxColumn3
        '
        Me.ContulDataGridViewTextBoxColumn3.DataPropertyName = "Contul"
        Me.ContulDataGridViewTextBoxColumn3.HeaderText = "Contul"
        Me.ContulDataGridViewTextBoxColumn3.Name = "ContulDataGridViewTextBoxColumn3"
        Me.ContulDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'BancaDataGridViewTextBoxColumn3
        '
        Me.BancaDataGridViewTextBoxColumn3.DataPropertyName = "Banca"
        Me.BancaDataGridViewTextBoxColumn3.HeaderText = "Banca"
        Me.BancaDataGridViewTextBoxColumn3.Name = "BancaDataGridViewTextBoxColumn3"
        Me.BancaDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'TotalDataGridViewTextBoxColumn3
        '
        Me.TotalDataGridViewTextBoxColumn3.DataPropertyName = "Total"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "N2"
        Me.TotalDataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle28
        Me.TotalDataGridViewTextBoxColumn3.HeaderText = "Total"
        Me.TotalDataGridViewTextBoxColumn3.Name = "TotalDataGridViewTextBoxColumn3"
        Me.TotalDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'MentiuniDataGridViewTextBoxColumn3
        '
        Me.MentiuniDataGridViewTextBoxColumn3.DataPropertyName = "Mentiuni"
        Me.MentiuniDataGridViewTextBoxColumn3.HeaderText = "Menţiuni"
        Me.MentiuniDataGridViewTextBoxColumn3.Name = "MentiuniDataGridViewTextBoxColumn3"
        Me.MentiuniDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'ModificatDeDataGridViewTextBoxColumn4
        '
        Me.ModificatDeDataGridViewTextBoxColumn4.DataPropertyName = "ModificatDe"
        Me.ModificatDeDataGridViewTextBoxColumn4.HeaderText = "Modificat de"
        Me.ModificatDeDataGridViewTextBoxColumn4.Name = "ModificatDeDataGridViewTextBoxColumn4"
        Me.ModificatDeDataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataOraModificareDataGridViewTextBoxColumn4
        '
        Me.DataOraModificareDataGridViewTextBoxColumn4.DataPropertyName = "DataOraModificare"
        DataGridViewCellStyle29.Format = "dd.MM.yyyy HH:mm"
        Me.DataOraModificareDataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataOraModificareDataGridViewTextBoxColumn4.HeaderText = "Data modificării"
        Me.DataOraModificareDataGridViewTextBoxColumn4.Name = "DataOraModificareDataGridViewTextBoxColumn4"
        Me.DataOraModificareDataGridViewTextBoxColumn4.ReadOnly = True
        '
        'ComandaClientIDDataGridViewTextBoxColumn
        '
        Me.ComandaClientIDDataGridViewTextBoxColumn.DataPropertyName = "ComandaClientID"
        Me.ComandaClientIDDataGridViewTextBoxColumn.HeaderText = "ComandaClientID"
        Me.ComandaClientIDDataGridViewTextBoxColumn.Name = "ComandaClientIDDataGridViewTextBoxColumn"
        Me.ComandaClientIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.ComandaClientIDDataGridViewTextBoxColumn.Visible = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.DataGridView11)
        Me.TabPage6.Controls.Add(Me.ToolStrip1)
        Me.TabPage6.Controls.Add(Me.ToolStrip7)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(992, 650)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Invoices"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'ToolStrip7
        '
        Me.ToolStrip7.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton30, Me.ToolStripButton31, Me.ToolStripButton32, Me.ToolStripButton33, Me.ToolStripButton34, Me.ToolStripButton35})
        Me.ToolStrip7.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip7.Name = "ToolStrip7"
        Me.ToolStrip7.Size = New System.Drawing.Size(986, 25)
        Me.ToolStrip7.TabIndex = 0
        Me.ToolStrip7.Text = "ToolStrip7"
        '
        'ToolStripButton30
        '
        Me.ToolStripButton30.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton30.Name = "ToolStripButton30"
        Me.ToolStripButton30.Size = New System.Drawing.Size(28, 22)
        Me.ToolStripButton30.Text = "&Add"
        '
        'ToolStripButton31
        '
        Me.ToolStripButton31.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton31.Name = "ToolStripButton31"
        Me.ToolStripButton31.Size = New System.Drawing.Size(35, 22)
        Me.ToolStripButton31.Text = "&Edit"
        '
        'ToolStripButton32
        '
        Me.ToolStripButton32.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton32.Name = "ToolStripButton32"
        Me.ToolStripButton32.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton32.Text = "&Cancel"
        '
        'ToolStripButton33
        '
        Me.ToolStripButton33.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton33.Name = "ToolStripButton33"
        Me.ToolStripButton33.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripButton33.Text = "&Print"
        '
        'ToolStripButton34
        '
        Me.ToolStripButton34.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton34.Name = "ToolStripButton34"
        Me.ToolStripButton34.Size = New System.Drawing.Size(77, 22)
        Me.ToolStripButton34.Text = "Export P&DF"
        '
        'ToolStripButton35
        '
        Me.ToolStripButton35.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton35.Name = "ToolStripButton35"
        Me.ToolStripButton35.Size = New System.Drawing.Size(84, 22)
        Me.ToolStripButton35.Text = "Send e-&mail"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripTextBox60, Me.ToolStripLabel2, Me.ToolStripTextBox61, Me.ToolStripLabel3, Me.ToolStripTextBox62, Me.ToolStripLabel4, Me.ToolStripTextBox63, Me.ToolStripLabel5, Me.ToolStripTextBox64, Me.ToolStripLabel6, Me.ToolStripTextBox65, Me.ToolStripButton65, Me.ToolStripButton66})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 28)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(986, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(42, 22)
        Me.ToolStripLabel1.Text = "Number:"
        '
        'ToolStripTextBox60
        '
        Me.ToolStripTextBox60.Name = "ToolStripTextBox60"
        Me.ToolStripTextBox60.Size = New System.Drawing.Size(80, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(30, 22)
        Me.ToolStripLabel2.Text = "Date:"
        '
        'ToolStripTextBox61
        '
        Me.ToolStripTextBox61.Name = "ToolStripTextBox61"
        Me.ToolStripTextBox61.Size = New System.Drawing.Size(80, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(78, 22)
        Me.ToolStripLabel3.Text = "Billing name:"
        '
        'ToolStripTextBox62
        '
        Me.ToolStripTextBox62.Name = "ToolStripTextBox62"
        Me.ToolStripTextBox62.Size = New System.Drawing.Size(80, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripLabel4.Text = "Billing address:"
        '
        'ToolStripTextBox63
        '
        Me.ToolStripTextBox63.Name = "ToolStripTextBox63"
        Me.ToolStripTextBox63.Size = New System.Drawing.Size(80, 25)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(84, 22)
        Me.ToolStripLabel5.Text = "Shipping name:"
        '
        'ToolStripTextBox64
        '
        Me.ToolStripTextBox64.Name = "ToolStripTextBox64"
        Me.ToolStripTextBox64.Size = New System.Drawing.Size(80, 25)
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(102, 22)
        Me.ToolStripLabel6.Text = "Shipping address:"
        '
        'ToolStripTextBox65
        '
        Me.ToolStripTextBox65.Name = "ToolStripTextBox65"
        Me.ToolStripTextBox65.Size = New System.Drawing.Size(80, 25)
        '
        'ToolStripButton65
        '
        Me.ToolStripButton65.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton65.Name = "ToolStripButton65"
        Me.ToolStripButton65.Size = New System.Drawing.Size(60, 22)
        Me.ToolStripButton65.Text = "&Search"
        '
        'ToolStripButton66
        '
        Me.ToolStripButton66.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton66.Name = "ToolStripButton66"
        Me.ToolStripButton66.Size = New System.Drawing.Size(60, 22)
        Me.ToolStripButton66.Text = "Show &all"
        '
        'DataGridView11
        '
        Me.DataGridView11.AllowUserToAddRows = False
        Me.DataGridView11.AllowUserToDeleteRows = False
        Me.DataGridView11.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView11.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView11.Location = New System.Drawing.Point(3, 28)
        Me.DataGridView11.MultiSelect = False
        Me.DataGridView11.Name = "DataGridView11"
        Me.DataGridView11.ReadOnly = True
        Me.DataGridView11.RowHeadersVisible = False
        Me.DataGridView11.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView11.Size = New System.Drawing.Size(986, 619)
        Me.DataGridView11.TabIndex = 1
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.DataGridView1)
        Me.TabPage7.Controls.Add(Me.ToolStrip8)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(992, 650)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Monetare"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'ToolStrip8
        '
        Me.ToolStrip8.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton36, Me.ToolStripButton37, Me.ToolStripButton38, Me.ToolStripButton39, Me.ToolStripButton40})
        Me.ToolStrip8.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip8.Name = "ToolStrip8"
        Me.ToolStrip8.Size = New System.Drawing.Size(986, 25)
        Me.ToolStrip8.TabIndex = 0
        Me.ToolStrip8.Text = "ToolStrip8"
        '
        'ToolStripButton36
        '
        Me.ToolStripButton36.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton36.Name = "ToolStripButton36"
        Me.ToolStripButton36.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton36.Text = "&Adaugă"
        '
        'ToolStripButton37
        '
        Me.ToolStripButton37.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton37.Name = "ToolStripButton37"
        Me.ToolStripButton37.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripButton37.Text = "&Modifică"
        '
        'ToolStripButton38
        '
        Me.ToolStripButton38.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton38.Name = "ToolStripButton38"
        Me.ToolStripButton38.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripButton38.Text = "A&nulează"
        '
        'ToolStripButton39
        '
        Me.ToolStripButton39.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton39.Name = "ToolStripButton39"
        Me.ToolStripButton39.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripButton39.Text = "&Tipăreşte"
        '
        'ToolStripButton40
        '
        Me.ToolStripButton40.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton40.Name = "ToolStripButton40"
        Me.ToolStripButton40.Size = New System.Drawing.Size(84, 22)
        Me.ToolStripButton40.Text = "Exportă &PDF"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SerieDataGridViewTextBoxColumn3, Me.NumarDataGridViewTextBoxColumn5, Me.DataDataGridViewTextBoxColumn5, Me.MagazinDataGridViewTextBoxColumn, Me.CasaDataGridViewTextBoxColumn, Me.Buc500LEIDataGridViewTextBoxColumn, Me.Total500LEIDataGridViewTextBoxColumn, Me.Buc200LEIDataGridViewTextBoxColumn, Me.Total200LEIDataGridViewTextBoxColumn, Me.Buc100LEIDataGridViewTextBoxColumn, Me.Total100LEIDataGridViewTextBoxColumn, Me.Buc50LEIDataGridViewTextBoxColumn, Me.Total50LEIDataGridViewTextBoxColumn, Me.Buc10LEIDataGridViewTextBoxColumn, Me.Total10LEIDataGridViewTextBoxColumn, Me.Buc5LEIDataGridViewTextBoxColumn, Me.Total5LEIDataGridViewTextBoxColumn, Me.Buc1LEUDataGridViewTextBoxColumn, Me.Total1LEUDataGridViewTextBoxColumn, Me.Buc50BaniDataGridViewTextBoxColumn, Me.Total50BaniDataGridViewTextBoxColumn, Me.Buc10BaniDataGridViewTextBoxColumn, Me.Total10BaniDataGridViewTextBoxColumn, Me.Buc5BaniDataGridViewTextBoxColumn, Me.Total5BaniDataGridViewTextBoxColumn, Me.Buc1BanDataGridViewTextBoxColumn, Me.Total1BanDataGridViewTextBoxColumn, Me.TotalDataGridViewTextBoxColumn4, Me.MonetarIDDataGridViewTextBoxColumn, Me.StatusDataGridViewTextBoxColumn4})
        Me.DataGridView1.DataSource = Me.MonetareBindingSource
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(3, 28)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(986, 619)
        Me.DataGridView1.TabIndex = 1
        '
        'SerieDataGridViewTextBoxColumn3
        '
        Me.SerieDataGridViewTextBoxColumn3.DataPropertyName = "Serie"
        Me.SerieDataGridViewTextBoxColumn3.HeaderText = "Serie"
        Me.SerieDataGridViewTextBoxColumn3.Name = "SerieDataGridViewTextBoxColumn3"
        Me.SerieDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'NumarDataGridViewTextBoxColumn5
        '
        Me.NumarDataGridViewTextBoxColumn5.DataPropertyName = "Numar"
        Me.NumarDataGridViewTextBoxColumn5.HeaderText = "Număr"
        Me.NumarDataGridViewTextBoxColumn5.Name = "NumarDataGridViewTextBoxColumn5"
        Me.NumarDataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataDataGridViewTextBoxColumn5
        '
        Me.DataDataGridViewTextBoxColumn5.DataPropertyName = "Data"
        DataGridViewCellStyle30.Format = "dd.MM.yyyy"
        Me.DataDataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle30
        Me.DataDataGridViewTextBoxColumn5.HeaderText = "Data"
        Me.DataDataGridViewTextBoxColumn5.Name = "DataDataGridViewTextBoxColumn5"
        Me.DataDataGridViewTextBoxColumn5.ReadOnly = True
        '
        'MagazinDataGridViewTextBoxColumn
        '
        Me.MagazinDataGridViewTextBoxColumn.DataPropertyName = "Magazin"
        Me.MagazinDataGridViewTextBoxColumn.HeaderText = "Magazin"
        Me.MagazinDataGridViewTextBoxColumn.Name = "MagazinDataGridViewTextBoxColumn"
        Me.MagazinDataGridViewTextBoxColumn.ReadOnly = True
        '
        'CasaDataGridViewTextBoxColumn
        '
        Me.CasaDataGridViewTextBoxColumn.DataPropertyName = "Casa"
        Me.CasaDataGridViewTextBoxColumn.HeaderText = "Casa"
        Me.CasaDataGridViewTextBoxColumn.Name = "CasaDataGridViewTextBoxColumn"
        Me.CasaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Buc500LEIDataGridViewTextBoxColumn
        '
        Me.Buc500LEIDataGridViewTextBoxColumn.DataPropertyName = "Buc500LEI"
        Me.Buc500LEIDataGridViewTextBoxColumn.HeaderText = "Buc. 500 lei"
        Me.Buc500LEIDataGridViewTextBoxColumn.Name = "Buc500LEIDataGridViewTextBoxColumn"
        Me.Buc500LEIDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Total500LEIDataGridViewTextBoxColumn
        '
        Me.Total500LEIDataGridViewTextBoxColumn.DataPropertyName = "Total500LEI"
        Me.Total500LEIDataGridViewTextBoxColumn.HeaderText = "Total 500 lei"
        Me.Total500LEIDataGridViewTextBoxColumn.Name = "Total500LEIDataGridViewTextBoxColumn"
        Me.Total500LEIDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Buc200LEIDataGridViewTextBoxColumn
        '
        Me.Buc200LEIDataGridViewTextBoxColumn.DataPropertyName = "Buc200LEI"
        Me.Buc200LEIDataGridViewTextBoxColumn.HeaderText = "Buc. 200 lei"
        Me.Buc200LEIDataGridViewTextBoxColumn.Name = "Buc200LEIDataGridViewTextBoxColumn"
        Me.Buc200LEIDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Total200LEIDataGridViewTextBoxColumn
        '
        Me.Total200LEIDataGridViewTextBoxColumn.DataPropertyName = "Total200LEI"
        Me.Total200LEIDataGridViewTextBoxColumn.HeaderText = "Total 200 lei"
        Me.Total200LEIDataGridViewTextBoxColumn.Name = "Total200LEIDataGridViewTextBoxColumn"
        Me.Total200LEIDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Buc100LEIDataGridViewTextBoxColumn
        '
        Me.Buc100LEIDataGridViewTextBoxColumn.DataPropertyName = "Buc100LEI"
        Me.Buc100LEIDataGridViewTextBoxColumn.HeaderText = "Buc. 100 lei"
        Me.Buc100LEIDataGridViewTextBoxColumn.Name = "Buc100LEIDataGridViewTextBoxColumn"
        Me.Buc100LEIDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Total100LEIDataGridViewTextBoxColumn
        '
        Me.Total100LEIDataGridViewTextBoxColumn.DataPropertyName = "Total100LEI"
        Me.Total100LEIDataGridViewTextBoxColumn.HeaderText = "Total 100 lei"
        Me.Total100LEIDataGridViewTextBoxColumn.Name = "Total100LEIDataGridViewTextBoxColumn"
        Me.Total100LEIDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Buc50LEIDataGridViewTextBoxColumn
        '
        Me.Buc50LEIDataGridViewTextBoxColumn.DataPropertyName = "Buc50LEI"
        Me.Buc50LEIDataGridViewTextBoxColumn.HeaderText = "Buc. 50 lei"
        Me.Buc50LEIDataGridViewTextBoxColumn.Name = "Buc50LEIDataGridViewTextBoxColumn"
        Me.Buc50LEIDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Total50LEIDataGridViewTextBoxColumn
        '
        Me.Total50LEIDataGridViewTextBoxColumn.DataPropertyName = "Total50LEI"
        Me.Total50LEIDataGridViewTextBoxColumn.HeaderText = "Total 50 lei"
        Me.Total50LEIDataGridViewTextBoxColumn.Name = "Total50LEIDataGridViewTextBoxColumn"
        Me.Total50LEIDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Buc10LEIDataGridViewTextBoxColumn
        '
        Me.Buc10LEIDataGridViewTextBoxColumn.DataPropertyName = "Buc10LEI"
        Me.Buc10LEIDataGridViewTextBoxColumn.HeaderText = "Buc. 10 lei"
        Me.Buc10LEIDataGridViewTextBoxColumn.Name = "Buc10LEIDataGridViewTextBoxColumn"
        Me.Buc10LEIDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Total10LEIDataGridViewTextBoxColumn
        '
        Me.Total10LEIDataGridViewTextBoxColumn.DataPropertyName = "Total10LEI"
        Me.Total10LEIDataGridViewTextBoxColumn.HeaderText = "Total 10 lei"
        Me.Total10LEIDataGridViewTextBoxColumn.Name = "Total10LEIDataGridViewTextBoxColumn"
        Me.Total10LEIDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Buc5LEIDataGridViewTextBoxColumn
        '
        Me.Buc5LEIDataGridViewTextBoxColumn.DataPropertyName = "Buc5LEI"
        Me.Buc5LEIDataGridViewTextBoxColumn.HeaderText = "Buc. 5 lei"
        Me.Buc5LEIDataGridViewTextBoxColumn.Name = "Buc5LEIDataGridViewTextBoxColumn"
        Me.Buc5LEIDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Total5LEIDataGridViewTextBoxColumn
        '
        Me.Total5LEIDataGridViewTextBoxColumn.DataPropertyName = "Total5LEI"
        Me.Total5LEIDataGridViewTextBoxColumn.HeaderText = "Total 5 lei"
        Me.Total5LEIDataGridViewTextBoxColumn.Name = "Total5LEIDataGridViewTextBoxColumn"
        Me.Total5LEIDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Buc1LEUDataGridViewTextBoxColumn
        '
        Me.Buc1LEUDataGridViewTextBoxColumn.DataPropertyName = "Buc1LEU"
        Me.Buc1LEUDataGridViewTextBoxColumn.HeaderText = "Buc. 1 leu"
        Me.Buc1LEUDataGridViewTextBoxColumn.Name = "Buc1LEUDataGridViewTextBoxColumn"
        Me.Buc1LEUDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Total1LEUDataGridViewTextBoxColumn
        '
        Me.Total1LEUDataGridViewTextBoxColumn.DataPropertyName = "Total1LEU"
        Me.Total1LEUDataGridViewTextBoxColumn.HeaderText = "Total 1 leu"
        Me.Total1LEUDataGridViewTextBoxColumn.Name = "Total1LEUDataGridViewTextBoxColumn"
        Me.Total1LEUDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Buc50BaniDataGridViewTextBoxColumn
        '
        Me.Buc50BaniDataGridViewTextBoxColumn.DataPropertyName = "Buc50Bani"
        Me.Buc50BaniDataGridViewTextBoxColumn.HeaderText = "Buc. 50 bani"
        Me.Buc50BaniDataGridViewTextBoxColumn.Name = "Buc50BaniDataGridViewTextBoxColumn"
        Me.Buc50BaniDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Total50BaniDataGridViewTextBoxColumn
        '
        Me.Total50BaniDataGridViewTextBoxColumn.DataPropertyName = "Total50Bani"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Format = "N2"
        Me.Total50BaniDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle31
        Me.Total50BaniDataGridViewTextBoxColumn.HeaderText = "Total 50 bani"
        Me.Total50BaniDataGridViewTextBoxColumn.Name = "Total50BaniDataGridViewTextBoxColumn"
        Me.Total50BaniDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Buc10BaniDataGridViewTextBoxColumn
        '
        Me.Buc10BaniDataGridViewTextBoxColumn.DataPropertyName = "Buc10Bani"
        Me.Buc10BaniDataGridViewTextBoxColumn.HeaderText = "Buc. 10 bani"
        Me.Buc10BaniDataGridViewTextBoxColumn.Name = "Buc10BaniDataGridViewTextBoxColumn"
        Me.Buc10BaniDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Total10BaniDataGridViewTextBoxColumn
        '
        Me.Total10BaniDataGridViewTextBoxColumn.DataPropertyName = "Total10Bani"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Format = "N2"
        Me.Total10BaniDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle32
        Me.Total10BaniDataGridViewTextBoxColumn.HeaderText = "Total 10 bani"
        Me.Total10BaniDataGridViewTextBoxColumn.Name = "Total10BaniDataGridViewTextBoxColumn"
        Me.Total10BaniDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Buc5BaniDataGridViewTextBoxColumn
        '
        Me.Buc5BaniDataGridViewTextBoxColumn.DataPropertyName = "Buc5Bani"
        Me.Buc5BaniDataGridViewTextBoxColumn.HeaderText = "Buc. 5 bani"
        Me.Buc5BaniDataGridViewTextBoxColumn.Name = "Buc5BaniDataGridViewTextBoxColumn"
        Me.Buc5BaniDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Total5BaniDataGridViewTextBoxColumn
        '
        Me.Total5BaniDataGridViewTextBoxColumn.DataPropertyName = "Total5Bani"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Format = "N2"
        Me.Total5BaniDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle33
        Me.Total5BaniDataGridViewTextBoxColumn.HeaderText = "Total 5 bani"
        Me.Total5BaniDataGridViewTextBoxColumn.Name = "Total5BaniDataGridViewTextBoxColumn"
        Me.Total5BaniDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Buc1BanDataGridViewTextBoxColumn
        '
        Me.Buc1BanDataGridViewTextBoxColumn.DataPropertyName = "Buc1Ban"
        Me.Buc1BanDataGridViewTextBoxColumn.HeaderText = "Buc. 1 ban"
        Me.Buc1BanDataGridViewTextBoxColumn.Name = "Buc1BanDataGridViewTextBoxColumn"
        Me.Buc1BanDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Total1BanDataGridViewTextBoxColumn
        '
        Me.Total1BanDataGridViewTextBoxColumn.DataPropertyName = "Total1Ban"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Format = "N2"
        Me.Total1BanDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle34
        Me.Total1BanDataGridViewTextBoxColumn.HeaderText = "Total 1 ban"
        Me.Total1BanDataGridViewTextBoxColumn.Name = "Total1BanDataGridViewTextBoxColumn"
        Me.Total1BanDataGridViewTextBoxColumn.ReadOnly = True
        '
        'TotalDataGridViewTextBoxColumn4
        '
        Me.TotalDataGridViewTextBoxColumn4.DataPropertyName = "Total"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Format = "N2"
        Me.TotalDataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle35
        Me.TotalDataGridViewTextBoxColumn4.HeaderText = "Total"
        Me.TotalDataGridViewTextBoxColumn4.Name = "TotalDataGridViewTextBoxColumn4"
        Me.TotalDataGridViewTextBoxColumn4.ReadOnly = True
        '
        'MonetarIDDataGridViewTextBoxColumn
        '
        Me.MonetarIDDataGridViewTextBoxColumn.DataPropertyName = "MonetarID"
        Me.MonetarIDDataGridViewTextBoxColumn.HeaderText = "MonetarID"
        Me.MonetarIDDataGridViewTextBoxColumn.Name = "MonetarIDDataGridViewTextBoxColumn"
        Me.MonetarIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.MonetarIDDataGridViewTextBoxColumn.Visible = False
        '
        'StatusDataGridViewTextBoxColumn4
        '
        Me.StatusDataGridViewTextBoxColumn4.DataPropertyName = "Status"
        Me.StatusDataGridViewTextBoxColumn4.HeaderText = "Status"
        Me.StatusDataGridViewTextBoxColumn4.Name = "StatusDataGridViewTextBoxColumn4"
        Me.StatusDataGridViewTextBoxColumn4.ReadOnly = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.DataGridView13)
        Me.TabPage8.Controls.Add(Me.ToolStrip9)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(992, 650)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Registru de casă"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'ToolStrip9
        '
        Me.ToolStrip9.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton41, Me.ToolStripButton42, Me.ToolStripButton43})
        Me.ToolStrip9.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip9.Name = "ToolStrip9"
        Me.ToolStrip9.Size = New System.Drawing.Size(986, 25)
        Me.ToolStrip9.TabIndex = 0
        Me.ToolStrip9.Text = "ToolStrip9"
        '
        'ToolStripButton41
        '
        Me.ToolStripButton41.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton41.Name = "ToolStripButton41"
        Me.ToolStripButton41.Size = New System.Drawing.Size(161, 22)
        Me.ToolStripButton41.Text = "Dispoziţie de î&ncasare"
        '
        'ToolStripButton42
        '
        Me.ToolStripButton42.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton42.Name = "ToolStripButton42"
        Me.ToolStripButton42.Size = New System.Drawing.Size(140, 22)
        Me.ToolStripButton42.Text = "Dispoziţie de &plată"
        '
        'ToolStripButton43
        '
        Me.ToolStripButton43.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton43.Name = "ToolStripButton43"
        Me.ToolStripButton43.Size = New System.Drawing.Size(140, 22)
        Me.ToolStripButton43.Text = "&Tipăreşte registrul"
        '
        'DataGridView13
        '
        Me.DataGridView13.AllowUserToAddRows = False
        Me.DataGridView13.AllowUserToDeleteRows = False
        Me.DataGridView13.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView13.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TipActDataGridViewTextBoxColumn, Me.NrActDataGridViewTextBoxColumn, Me.DataDataGridViewTextBoxColumn6, Me.ExplicatiiDataGridViewTextBoxColumn, Me.IncasariDataGridViewTextBoxColumn, Me.PlatiDataGridViewTextBoxColumn})
        Me.DataGridView13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView13.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView13.Location = New System.Drawing.Point(3, 28)
        Me.DataGridView13.MultiSelect = False
        Me.DataGridView13.Name = "DataGridView13"
        Me.DataGridView13.ReadOnly = True
        Me.DataGridView13.RowHeadersVisible = False
        Me.DataGridView13.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView13.Size = New System.Drawing.Size(986, 619)
        Me.DataGridView13.TabIndex = 1
        '
        'TipActDataGridViewTextBoxColumn
        '
        Me.TipActDataGridViewTextBoxColumn.DataPropertyName = "TipAct"
        Me.TipActDataGridViewTextBoxColumn.HeaderText = "Tip act"
        Me.TipActDataGridViewTextBoxColumn.Name = "TipActDataGridViewTextBoxColumn"
        Me.TipActDataGridViewTextBoxColumn.ReadOnly = True
        '
        'NrActDataGridViewTextBoxColumn
        '
        Me.NrActDataGridViewTextBoxColumn.DataPropertyName = "NrAct"
        Me.NrActDataGridViewTextBoxColumn.HeaderText = "Nr. act"
        Me.NrActDataGridViewTextBoxColumn.Name = "NrActDataGridViewTextBoxColumn"
        Me.NrActDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DataDataGridViewTextBoxColumn6
        '
        Me.DataDataGridViewTextBoxColumn6.DataPropertyName = "Data"
        DataGridViewCellStyle36.Format = "dd.MM.yyyy"
        Me.DataDataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle36
        Me.DataDataGridViewTextBoxColumn6.HeaderText = "Data"
        Me.DataDataGridViewTextBoxColumn6.Name = "DataDataGridViewTextBoxColumn6"
        Me.DataDataGridViewTextBoxColumn6.ReadOnly = True
        '
        'ExplicatiiDataGridViewTextBoxColumn
        '
        Me.ExplicatiiDataGridViewTextBoxColumn.DataPropertyName = "Explicatii"
        Me.ExplicatiiDataGridViewTextBoxColumn.HeaderText = "Explicaţii"
        Me.ExplicatiiDataGridViewTextBoxColumn.Name = "ExplicatiiDataGridViewTextBoxColumn"
        Me.ExplicatiiDataGridViewTextBoxColumn.ReadOnly = True
        '
        'IncasariDataGridViewTextBoxColumn
        '
        Me.IncasariDataGridViewTextBoxColumn.DataPropertyName = "Incasari"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle37.Format = "N2"
        Me.IncasariDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle37
        Me.IncasariDataGridViewTextBoxColumn.HeaderText = "Încasări"
        Me.IncasariDataGridViewTextBoxColumn.Name = "IncasariDataGridViewTextBoxColumn"
        Me.IncasariDataGridViewTextBoxColumn.ReadOnly = True
        '
        'PlatiDataGridViewTextBoxColumn
        '
        Me.PlatiDataGridViewTextBoxColumn.DataPropertyName = "Plati"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle38.Format = "N2"
        Me.PlatiDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle38
        Me.PlatiDataGridViewTextBoxColumn.HeaderText = "Plăţi"
        Me.PlatiDataGridViewTextBoxColumn.Name = "PlatiDataGridViewTextBoxColumn"
        Me.PlatiDataGridViewTextBoxColumn.ReadOnly = True
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.DataGridView5)
        Me.TabPage9.Controls.Add(Me.DataGridView14)
        Me.TabPage9.Controls.Add(Me.ToolStrip10)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(992, 650)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Situaţie facturi emise"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'ToolStrip10
        '
        Me.ToolStrip10.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton44, Me.ToolStripButton45, Me.ToolStripButton46, Me.ToolStripButton47})
        Me.ToolStrip10.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip10.Name = "ToolStrip10"
        Me.ToolStrip10.Size = New System.Drawing.Size(986, 25)
        Me.ToolStrip10.TabIndex = 0
        Me.ToolStrip10.Text = "ToolStrip10"
        '
        'ToolStripButton44
        '
        Me.ToolStripButton44.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton44.Name = "ToolStripButton44"
        Me.ToolStripButton44.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripButton44.Text = "&Tipăreşte situaţia"
        '
        'ToolStripButton45
        '
        Me.ToolStripButton45.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton45.Name = "ToolStripButton45"
        Me.ToolStripButton45.Size = New System.Drawing.Size(105, 22)
        Me.ToolStripButton45.Text = "Emite &chitanţă"
        '
        'ToolStripButton46
        '
        Me.ToolStripButton46.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton46.Name = "ToolStripButton46"
        Me.ToolStripButton46.Size = New System.Drawing.Size(147, 22)
        Me.ToolStripButton46.Text = "Tipăreşte î&ncasările"
        '
        'ToolStripButton47
        '
        Me.ToolStripButton47.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton47.Name = "ToolStripButton47"
        Me.ToolStripButton47.Size = New System.Drawing.Size(119, 22)
        Me.ToolStripButton47.Text = "Ş&terge încasarea"
        '
        'DataGridView5
        '
        Me.DataGridView5.AllowUserToAddRows = False
        Me.DataGridView5.AllowUserToDeleteRows = False
        Me.DataGridView5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView5.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SerieDataGridViewTextBoxColumn4, Me.NumarDataGridViewTextBoxColumn6, Me.DataDataGridViewTextBoxColumn7, Me.DataScadentaDataGridViewTextBoxColumn2, Me.CumparatorDataGridViewTextBoxColumn5, Me.NrRegComDataGridViewTextBoxColumn5, Me.CIF_CNPDataGridViewTextBoxColumn5, Me.ValoareDataGridViewTextBoxColumn, Me.AchitatDataGridViewTextBoxColumn, Me.RestDataGridViewTextBoxColumn, Me.StatusDataGridViewTextBoxColumn5, Me.FacturaIDDataGridViewTextBoxColumn1})
        Me.DataGridView5.DataSource = Me.SituatieFacturiBindingSource
        Me.DataGridView5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView5.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView5.Location = New System.Drawing.Point(3, 28)
        Me.DataGridView5.MultiSelect = False
        Me.DataGridView5.Name = "DataGridView5"
        Me.DataGridView5.ReadOnly = True
        Me.DataGridView5.RowHeadersVisible = False
        Me.DataGridView5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView5.Size = New System.Drawing.Size(986, 400)
        Me.DataGridView5.TabIndex = 1
        '
        'SerieDataGridViewTextBoxColumn4
        '
        Me.SerieDataGridViewTextBoxColumn4.DataPropertyName = "Serie"
        Me.SerieDataGridViewTextBoxColumn4.HeaderText = "Serie"
        Me.SerieDataGridViewTextBoxColumn4.Name = "SerieDataGridViewTextBoxColumn4"
        Me.SerieDataGridViewTextBoxColumn4.ReadOnly = True
        '
        'NumarDataGridViewTextBoxColumn6
        '
        Me.NumarDataGridViewTextBoxColumn6.DataPropertyName = "Numar"
        Me.NumarDataGridViewTextBoxColumn6.HeaderText = "Număr"
        Me.NumarDataGridViewTextBoxColumn6.Name = "NumarDataGridViewTextBoxColumn6"
        Me.NumarDataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataDataGridViewTextBoxColumn7
        '
        Me.DataDataGridViewTextBoxColumn7.DataPropertyName = "Data"
        DataGridViewCellStyle39.Format = "dd.MM.yyyy"
        Me.DataDataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle39
        Me.DataDataGridViewTextBoxColumn7.HeaderText = "Data"
        Me.DataDataGridViewTextBoxColumn7.Name = "DataDataGridViewTextBoxColumn7"
        Me.DataDataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataScadentaDataGridViewTextBoxColumn2
        '
        Me.DataScadentaDataGridViewTextBoxColumn2.DataPropertyName = "DataScadenta"
        DataGridViewCellStyle40.Format = "dd.MM.yyyy"
        Me.DataScadentaDataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle40
        Me.DataScadentaDataGridViewTextBoxColumn2.HeaderText = "Data scadenţei"
        Me.DataScadentaDataGridViewTextBoxColumn2.Name = "DataScadentaDataGridViewTextBoxColumn2"
        Me.DataScadentaDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'CumparatorDataGridViewTextBoxColumn5
        '
        Me.CumparatorDataGridViewTextBoxColumn5.DataPropertyName = "Cumparator"
        Me.CumparatorDataGridViewTextBoxColumn5.HeaderText = "Cumpărător"
        Me.CumparatorDataGridViewTextBoxColumn5.Name = "CumparatorDataGridViewTextBoxColumn5"
        Me.CumparatorDataGridViewTextBoxColumn5.ReadOnly = True
        '
        'NrRegComDataGridViewTextBoxColumn5
        '
        Me.NrRegComDataGridViewTextBoxColumn5.DataPropertyName = "NrRegCom"
        Me.NrRegComDataGridViewTextBoxColumn5.HeaderText = "Nr. Reg. Com."
        Me.NrRegComDataGridViewTextBoxColumn5.Name = "NrRegComDataGridViewTextBoxColumn5"
        Me.NrRegComDataGridViewTextBoxColumn5.ReadOnly = True
        '
        'CIF_CNPDataGridViewTextBoxColumn5
        '
        Me.CIF_CNPDataGridViewTextBoxColumn5.DataPropertyName = "CIF_CNP"
        Me.CIF_CNPDataGridViewTextBoxColumn5.HeaderText = "CIF/CNP"
        Me.CIF_CNPDataGridViewTextBoxColumn5.Name = "CIF_CNPDataGridViewTextBoxColumn5"
        Me.CIF_CNPDataGridViewTextBoxColumn5.ReadOnly = True
        '
        'ValoareDataGridViewTextBoxColumn
        '
        Me.ValoareDataGridViewTextBoxColumn.DataPropertyName = "Valoare"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle41.Format = "N2"
        Me.ValoareDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle41
        Me.ValoareDataGridViewTextBoxColumn.HeaderText = "Valoare"
        Me.ValoareDataGridViewTextBoxColumn.Name = "ValoareDataGridViewTextBoxColumn"
        Me.ValoareDataGridViewTextBoxColumn.ReadOnly = True
        '
        'AchitatDataGridViewTextBoxColumn
        '
        Me.AchitatDataGridViewTextBoxColumn.DataPropertyName = "Achitat"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle42.Format = "N2"
        Me.AchitatDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle42
        Me.AchitatDataGridViewTextBoxColumn.HeaderText = "Achitat"
        Me.AchitatDataGridViewTextBoxColumn.Name = "AchitatDataGridViewTextBoxColumn"
        Me.AchitatDataGridViewTextBoxColumn.ReadOnly = True
        '
        'RestDataGridViewTextBoxColumn
        '
        Me.RestDataGridViewTextBoxColumn.DataPropertyName = "Rest"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle43.Format = "N2"
        Me.RestDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle43
        Me.RestDataGridViewTextBoxColumn.HeaderText = "Rest de plată"
        Me.RestDataGridViewTextBoxColumn.Name = "RestDataGridViewTextBoxColumn"
        Me.RestDataGridViewTextBoxColumn.ReadOnly = True
        '
        'StatusDataGridViewTextBoxColumn5
        '
        Me.StatusDataGridViewTextBoxColumn5.DataPropertyName = "Status"
        Me.StatusDataGridViewTextBoxColumn5.HeaderText = "Status"
        Me.StatusDataGridViewTextBoxColumn5.Name = "StatusDataGridViewTextBoxColumn5"
        Me.StatusDataGridViewTextBoxColumn5.ReadOnly = True
        '
        'FacturaIDDataGridViewTextBoxColumn1
        '
        Me.FacturaIDDataGridViewTextBoxColumn1.DataPropertyName = "FacturaID"
        Me.FacturaIDDataGridViewTextBoxColumn1.HeaderText = "FacturaID"
        Me.FacturaIDDataGridViewTextBoxColumn1.Name = "FacturaIDDataGridViewTextBoxColumn1"
        Me.FacturaIDDataGridViewTextBoxColumn1.ReadOnly = True
        Me.FacturaIDDataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridView14
        '
        Me.DataGridView14.AllowUserToAddRows = False
        Me.DataGridView14.AllowUserToDeleteRows = False
        Me.DataGridView14.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView14.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TipIncasareDataGridViewTextBoxColumn, Me.NumarDataGridViewTextBoxColumn7, Me.SerieDataGridViewTextBoxColumn5, Me.DataDataGridViewTextBoxColumn8, Me.ValoareDataGridViewTextBoxColumn1, Me.MonedaDataGridViewTextBoxColumn3, Me.EchivalentaLeiDataGridViewTextBoxColumn3, Me.TotalDataGridViewTextBoxColumn5, Me.ObservatiiDataGridViewTextBoxColumn, Me.IncasareIDDataGridViewTextBoxColumn, Me.FacturaIDDataGridViewTextBoxColumn2})
        Me.DataGridView14.DataSource = Me.IncasariBindingSource
        Me.DataGridView14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridView14.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView14.Location = New System.Drawing.Point(3, 450)
        Me.DataGridView14.MultiSelect = False
        Me.DataGridView14.Name = "DataGridView14"
        Me.DataGridView14.ReadOnly = True
        Me.DataGridView14.RowHeadersVisible = False
        Me.DataGridView14.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView14.Size = New System.Drawing.Size(986, 200)
        Me.DataGridView14.TabIndex = 2
        '
        'TipIncasareDataGridViewTextBoxColumn
        '
        Me.TipIncasareDataGridViewTextBoxColumn.DataPropertyName = "TipIncasare"
        Me.TipIncasareDataGridViewTextBoxColumn.HeaderText = "Tip încasare"
        Me.TipIncasareDataGridViewTextBoxColumn.Name = "TipIncasareDataGridViewTextBoxColumn"
        Me.TipIncasareDataGridViewTextBoxColumn.ReadOnly = True
        '
        'NumarDataGridViewTextBoxColumn7
        '
        Me.NumarDataGridViewTextBoxColumn7.DataPropertyName = "Numar"
        Me.NumarDataGridViewTextBoxColumn7.HeaderText = "Număr"
        Me.NumarDataGridViewTextBoxColumn7.Name = "NumarDataGridViewTextBoxColumn7"
        Me.NumarDataGridViewTextBoxColumn7.ReadOnly = True
        '
        'SerieDataGridViewTextBoxColumn5
        '
        Me.SerieDataGridViewTextBoxColumn5.DataPropertyName = "Serie"
        Me.SerieDataGridViewTextBoxColumn5.HeaderText = "Serie"
        Me.SerieDataGridViewTextBoxColumn5.Name = "SerieDataGridViewTextBoxColumn5"
        Me.SerieDataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataDataGridViewTextBoxColumn8
        '
        Me.DataDataGridViewTextBoxColumn8.DataPropertyName = "Data"
        DataGridViewCellStyle44.Format = "dd.MM.yyyy"
        Me.DataDataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle44
        Me.DataDataGridViewTextBoxColumn8.HeaderText = "Data"
        Me.DataDataGridViewTextBoxColumn8.Name = "DataDataGridViewTextBoxColumn8"
        Me.DataDataGridViewTextBoxColumn8.ReadOnly = True
        '
        'ValoareDataGridViewTextBoxColumn1
        '
        Me.ValoareDataGridViewTextBoxColumn1.DataPropertyName = "Valoare"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle45.Format = "N2"
        Me.ValoareDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle45
        Me.ValoareDataGridViewTextBoxColumn1.HeaderText = "Valoare"
        Me.ValoareDataGridViewTextBoxColumn1.Name = "ValoareDataGridViewTextBoxColumn1"
        Me.ValoareDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'MonedaDataGridViewTextBoxColumn3
        '
        Me.MonedaDataGridViewTextBoxColumn3.DataPropertyName = "Moneda"
        Me.MonedaDataGridViewTextBoxColumn3.HeaderText = "Moneda"
        Me.MonedaDataGridViewTextBoxColumn3.Name = "MonedaDataGridViewTextBoxColumn3"
        Me.MonedaDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'EchivalentaLeiDataGridViewTextBoxColumn3
        '
        Me.EchivalentaLeiDataGridViewTextBoxColumn3.DataPropertyName = "EchivalentaLei"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle46.Format = "N2"
        Me.EchivalentaLeiDataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle46
        Me.EchivalentaLeiDataGridViewTextBoxColumn3.HeaderText = "Curs"
        Me.EchivalentaLeiDataGridViewTextBoxColumn3.Name = "EchivalentaLeiDataGridViewTextBoxColumn3"
        Me.EchivalentaLeiDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'TotalDataGridViewTextBoxColumn5
        '
        Me.TotalDataGridViewTextBoxColumn5.DataPropertyName = "Total"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle47.Format = "N2"
        Me.TotalDataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle47
        Me.TotalDataGridViewTextBoxColumn5.HeaderText = "Total"
        Me.TotalDataGridViewTextBoxColumn5.Name = "TotalDataGridViewTextBoxColumn5"
        Me.TotalDataGridViewTextBoxColumn5.ReadOnly = True
        '
        'ObservatiiDataGridViewTextBoxColumn
        '
        Me.ObservatiiDataGridViewTextBoxColumn.DataPropertyName = "Observatii"
        Me.ObservatiiDataGridViewTextBoxColumn.HeaderText = "Observaţii"
        Me.ObservatiiDataGridViewTextBoxColumn.Name = "ObservatiiDataGridViewTextBoxColumn"
        Me.ObservatiiDataGridViewTextBoxColumn.ReadOnly = True
        '
        'IncasareIDDataGridViewTextBoxColumn
        '
        Me.IncasareIDDataGridViewTextBoxColumn.DataPropertyName = "IncasareID"
        Me.IncasareIDDataGridViewTextBoxColumn.HeaderText = "IncasareID"
        Me.IncasareIDDataGridViewTextBoxColumn.Name = "IncasareIDDataGridViewTextBoxColumn"
        Me.IncasareIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.IncasareIDDataGridViewTextBoxColumn.Visible = False
        '
        'FacturaIDDataGridViewTextBoxColumn2
        '
        Me.FacturaIDDataGridViewTextBoxColumn2.DataPropertyName = "FacturaID"
        Me.FacturaIDDataGridViewTextBoxColumn2.HeaderText = "FacturaID"
        Me.FacturaIDDataGridViewTextBoxColumn2.Name = "FacturaIDDataGridViewTextBoxColumn2"
        Me.FacturaIDDataGridViewTextBoxColumn2.ReadOnly = True
        Me.FacturaIDDataGridViewTextBoxColumn2.Visible = False
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.DataGridView7)
        Me.TabPage10.Controls.Add(Me.DataGridView6)
        Me.TabPage10.Controls.Add(Me.ToolStrip11)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(992, 650)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Situaţie facturi furnizori"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'ToolStrip11
        '
        Me.ToolStrip11.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton48, Me.ToolStripButton49, Me.ToolStripButton50, Me.ToolStripButton51, Me.ToolStripButton52, Me.ToolStripButton53, Me.ToolStripButton54})
        Me.ToolStrip11.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip11.Name = "ToolStrip11"
        Me.ToolStrip11.Size = New System.Drawing.Size(986, 25)
        Me.ToolStrip11.TabIndex = 0
        Me.ToolStrip11.Text = "ToolStrip11"
        '
        'ToolStripButton48
        '
        Me.ToolStripButton48.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton48.Name = "ToolStripButton48"
        Me.ToolStripButton48.Size = New System.Drawing.Size(105, 22)
        Me.ToolStripButton48.Text = "&Adaugă factură"
        '
        'ToolStripButton49
        '
        Me.ToolStripButton49.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton49.Name = "ToolStripButton49"
        Me.ToolStripButton49.Size = New System.Drawing.Size(119, 22)
        Me.ToolStripButton49.Text = "&Modifică factura"
        '
        'ToolStripButton50
        '
        Me.ToolStripButton50.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton50.Name = "ToolStripButton50"
        Me.ToolStripButton50.Size = New System.Drawing.Size(105, 22)
        Me.ToolStripButton50.Text = "Ş&terge factura"
        '
        'ToolStripButton51
        '
        Me.ToolStripButton51.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton51.Name = "ToolStripButton51"
        Me.ToolStripButton51.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripButton51.Text = "&Tipăreşte situaţia"
        '
        'ToolStripButton52
        '
        Me.ToolStripButton52.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton52.Name = "ToolStripButton52"
        Me.ToolStripButton52.Size = New System.Drawing.Size(91, 22)
        Me.ToolStripButton52.Text = "Adaugă &plată"
        '
        'ToolStripButton53
        '
        Me.ToolStripButton53.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton53.Name = "ToolStripButton53"
        Me.ToolStripButton53.Size = New System.Drawing.Size(105, 22)
        Me.ToolStripButton53.Text = "Modifică p&lata"
        '
        'ToolStripButton54
        '
        Me.ToolStripButton54.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton54.Name = "ToolStripButton54"
        Me.ToolStripButton54.Size = New System.Drawing.Size(91, 22)
        Me.ToolStripButton54.Text = "Şterge pl&ata"
        '
        'DataGridView7
        '
        Me.DataGridView7.AllowUserToAddRows = False
        Me.DataGridView7.AllowUserToDeleteRows = False
        Me.DataGridView7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView7.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SerieDataGridViewTextBoxColumn6, Me.NumarDataGridViewTextBoxColumn8, Me.DataDataGridViewTextBoxColumn9, Me.Chk_DataScadentaDataGridViewCheckBoxColumn2, Me.DataScadentaDataGridViewTextBoxColumn3, Me.FurnizorDataGridViewTextBoxColumn, Me.NrORCDataGridViewTextBoxColumn, Me.CIF_CUIDataGridViewTextBoxColumn, Me.AdresaDataGridViewTextBoxColumn, Me.ValoareFaraTVADataGridViewTextBoxColumn2, Me.ValoareTVADataGridViewTextBoxColumn2, Me.TotalDataGridViewTextBoxColumn6, Me.MonedaDataGridViewTextBoxColumn4, Me.EchivalentaLEIDataGridViewTextBoxColumn4, Me.ValoareDataGridViewTextBoxColumn2, Me.AchitatDataGridViewTextBoxColumn1, Me.RestDataGridViewTextBoxColumn1, Me.ObservatiiDataGridViewTextBoxColumn1, Me.StatusDataGridViewTextBoxColumn6, Me.ModificatDeDataGridViewTextBoxColumn5, Me.DataOraModificareDataGridViewTextBoxColumn5, Me.FacturaIDDataGridViewTextBoxColumn3})
        Me.DataGridView7.DataSource = Me.FacturiFurnizoriBindingSource
        Me.DataGridView7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView7.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView7.Location = New System.Drawing.Point(3, 28)
        Me.DataGridView7.MultiSelect = False
        Me.DataGridView7.Name = "DataGridView7"
        Me.DataGridView7.ReadOnly = True
        Me.DataGridView7.RowHeadersVisible = False
        Me.DataGridView7.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView7.Size = New System.Drawing.Size(986, 400)
        Me.DataGridView7.TabIndex = 1
        '
        'SerieDataGridViewTextBoxColumn6
        '
        Me.SerieDataGridViewTextBoxColumn6.DataPropertyName = "Serie"
        Me.SerieDataGridViewTextBoxColumn6.HeaderText = "Serie"
        Me.SerieDataGridViewTextBoxColumn6.Name = "SerieDataGridViewTextBoxColumn6"
        Me.SerieDataGridViewTextBoxColumn6.ReadOnly = True
        '
        'NumarDataGridViewTextBoxColumn8
        '
        Me.NumarDataGridViewTextBoxColumn8.DataPropertyName = "Numar"
        Me.NumarDataGridViewTextBoxColumn8.HeaderText = "Număr"
        Me.NumarDataGridViewTextBoxColumn8.Name = "NumarDataGridViewTextBoxColumn8"
        Me.NumarDataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataDataGridViewTextBoxColumn9
        '
        Me.DataDataGridViewTextBoxColumn9.DataPropertyName = "Data"
        DataGridViewCellStyle48.Format = "dd.MM.yyyy"
        Me.DataDataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle48
        Me.DataDataGridViewTextBoxColumn9.HeaderText = "Data"
        Me.DataDataGridViewTextBoxColumn9.Name = "DataDataGridViewTextBoxColumn9"
        Me.DataDataGridViewTextBoxColumn9.ReadOnly = True
        '
        'Chk_DataScadentaDataGridViewCheckBoxColumn2
        '
        Me.Chk_DataScadentaDataGridViewCheckBoxColumn2.DataPropertyName = "Chk_DataScadenta"
        Me.Chk_DataScadentaDataGridViewCheckBoxColumn2.HeaderText = "Cu scadenţă"
        Me.Chk_DataScadentaDataGridViewCheckBoxColumn2.Name = "Chk_DataScadentaDataGridViewCheckBoxColumn2"
        Me.Chk_DataScadentaDataGridViewCheckBoxColumn2.ReadOnly = True
        '
        'DataScadentaDataGridViewTextBoxColumn3
        '
        Me.DataScadentaDataGridViewTextBoxColumn3.DataPropertyName = "DataScadenta"
        DataGridViewCellStyle49.Format = "dd.MM.yyyy"
        Me.DataScadentaDataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle49
        Me.DataScadentaDataGridViewTextBoxColumn3.HeaderText = "Data scadenţei"
        Me.DataScadentaDataGridViewTextBoxColumn3.Name = "DataScadentaDataGridViewTextBoxColumn3"
        Me.DataScadentaDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'FurnizorDataGridViewTextBoxColumn
        '
        Me.FurnizorDataGridViewTextBoxColumn.DataPropertyName = "Furnizor"
        Me.FurnizorDataGridViewTextBoxColumn.HeaderText = "Furnizor"
        Me.FurnizorDataGridViewTextBoxColumn.Name = "FurnizorDataGridViewTextBoxColumn"
        Me.FurnizorDataGridViewTextBoxColumn.ReadOnly = True
        '
        'NrORCDataGridViewTextBoxColumn
        '
        Me.NrORCDataGridViewTextBoxColumn.DataPropertyName = "NrORC"
        Me.NrORCDataGridViewTextBoxColumn.HeaderText = "Nr. ORC"
        Me.NrORCDataGridViewTextBoxColumn.Name = "NrORCDataGridViewTextBoxColumn"
        Me.NrORCDataGridViewTextBoxColumn.ReadOnly = True
        '
        'CIF_CUIDataGridViewTextBoxColumn
        '
        Me.CIF_CUIDataGridViewTextBoxColumn.DataPropertyName = "CIF_CUI"
        Me.CIF_CUIDataGridViewTextBoxColumn.HeaderText = "CIF/CUI"
        Me.CIF_CUIDataGridViewTextBoxColumn.Name = "CIF_CUIDataGridViewTextBoxColumn"
        Me.CIF_CUIDataGridViewTextBoxColumn.ReadOnly = True
        '
        'AdresaDataGridViewTextBoxColumn
        '
        Me.AdresaDataGridViewTextBoxColumn.DataPropertyName = "Adresa"
        Me.AdresaDataGridViewTextBoxColumn.HeaderText = "Adresa"
        Me.AdresaDataGridViewTextBoxColumn.Name = "AdresaDataGridViewTextBoxColumn"
        Me.AdresaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ValoareFaraTVADataGridViewTextBoxColumn2
        '
        Me.ValoareFaraTVADataGridViewTextBoxColumn2.DataPropertyName = "ValoareFaraTVA"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle50.Format = "N2"
        Me.ValoareFaraTVADataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle50
        Me.ValoareFaraTVADataGridViewTextBoxColumn2.HeaderText = "Valoare fără TVA"
        Me.ValoareFaraTVADataGridViewTextBoxColumn2.Name = "ValoareFaraTVADataGridViewTextBoxColumn2"
        Me.ValoareFaraTVADataGridViewTextBoxColumn2.ReadOnly = True
        '
        'ValoareTVADataGridViewTextBoxColumn2
        '
        Me.ValoareTVADataGridViewTextBoxColumn2.DataPropertyName = "ValoareTVA"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle51.Format = "N2"
        Me.ValoareTVADataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle51
        Me.ValoareTVADataGridViewTextBoxColumn2.HeaderText = "Valoare TVA"
        Me.ValoareTVADataGridViewTextBoxColumn2.Name = "ValoareTVADataGridViewTextBoxColumn2"
        Me.ValoareTVADataGridViewTextBoxColumn2.ReadOnly = True
        '
        'TotalDataGridViewTextBoxColumn6
        '
        Me.TotalDataGridViewTextBoxColumn6.DataPropertyName = "Total"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle52.Format = "N2"
        Me.TotalDataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle52
        Me.TotalDataGridViewTextBoxColumn6.HeaderText = "Total"
        Me.TotalDataGridViewTextBoxColumn6.Name = "TotalDataGridViewTextBoxColumn6"
        Me.TotalDataGridViewTextBoxColumn6.ReadOnly = True
        '
        'MonedaDataGridViewTextBoxColumn4
        '
        Me.MonedaDataGridViewTextBoxColumn4.DataPropertyName = "Moneda"
        Me.MonedaDataGridViewTextBoxColumn4.HeaderText = "Moneda"
        Me.MonedaDataGridViewTextBoxColumn4.Name = "MonedaDataGridViewTextBoxColumn4"
        Me.MonedaDataGridViewTextBoxColumn4.ReadOnly = True
        '
        'EchivalentaLEIDataGridViewTextBoxColumn4
        '
        Me.EchivalentaLEIDataGridViewTextBoxColumn4.DataPropertyName = "EchivalentaLEI"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle53.Format = "N2"
        Me.EchivalentaLEIDataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle53
        Me.EchivalentaLEIDataGridViewTextBoxColumn4.HeaderText = "Curs"
        Me.EchivalentaLEIDataGridViewTextBoxColumn4.Name = "EchivalentaLEIDataGridViewTextBoxColumn4"
        Me.EchivalentaLEIDataGridViewTextBoxColumn4.ReadOnly = True
        '
        'ValoareDataGridViewTextBoxColumn2
        '
        Me.ValoareDataGridViewTextBoxColumn2.DataPropertyName = "Valoare"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle54.Format = "N2"
        Me.ValoareDataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle54
        Me.ValoareDataGridViewTextBoxColumn2.HeaderText = "Valoare"
        Me.ValoareDataGridViewTextBoxColumn2.Name = "ValoareDataGridViewTextBoxColumn2"
        Me.ValoareDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'AchitatDataGridViewTextBoxColumn1
        '
        Me.AchitatDataGridViewTextBoxColumn1.DataPropertyName = "Achitat"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle55.Format = "N2"
        Me.AchitatDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle55
        Me.AchitatDataGridViewTextBoxColumn1.HeaderText = "Achitat"
        Me.AchitatDataGridViewTextBoxColumn1.Name = "AchitatDataGridViewTextBoxColumn1"
        Me.AchitatDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'RestDataGridViewTextBoxColumn1
        '
        Me.RestDataGridViewTextBoxColumn1.DataPropertyName = "Rest"
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle56.Format = "N2"
        Me.RestDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle56
        Me.RestDataGridViewTextBoxColumn1.HeaderText = "Rest de plată"
        Me.RestDataGridViewTextBoxColumn1.Name = "RestDataGridViewTextBoxColumn1"
        Me.RestDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'ObservatiiDataGridViewTextBoxColumn1
        '
        Me.ObservatiiDataGridViewTextBoxColumn1.DataPropertyName = "Observatii"
        Me.ObservatiiDataGridViewTextBoxColumn1.HeaderText = "Observaţii"
        Me.ObservatiiDataGridViewTextBoxColumn1.Name = "ObservatiiDataGridViewTextBoxColumn1"
        Me.ObservatiiDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'StatusDataGridViewTextBoxColumn6
        '
        Me.StatusDataGridViewTextBoxColumn6.DataPropertyName = "Status"
        Me.StatusDataGridViewTextBoxColumn6.HeaderText = "Status"
        Me.StatusDataGridViewTextBoxColumn6.Name = "StatusDataGridViewTextBoxColumn6"
        Me.StatusDataGridViewTextBoxColumn6.ReadOnly = True
        '
        'ModificatDeDataGridViewTextBoxColumn5
        '
        Me.ModificatDeDataGridViewTextBoxColumn5.DataPropertyName = "ModificatDe"
        Me.ModificatDeDataGridViewTextBoxColumn5.HeaderText = "Modificat de"
        Me.ModificatDeDataGridViewTextBoxColumn5.Name = "ModificatDeDataGridViewTextBoxColumn5"
        Me.ModificatDeDataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataOraModificareDataGridViewTextBoxColumn5
        '
        Me.DataOraModificareDataGridViewTextBoxColumn5.DataPropertyName = "DataOraModificare"
        DataGridViewCellStyle57.Format = "dd.MM.yyyy HH:mm"
        Me.DataOraModificareDataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle57
        Me.DataOraModificareDataGridViewTextBoxColumn5.HeaderText = "Data modificării"
        Me.DataOraModificareDataGridViewTextBoxColumn5.Name = "DataOraModificareDataGridViewTextBoxColumn5"
        Me.DataOraModificareDataGridViewTextBoxColumn5.ReadOnly = True
        '
        'FacturaIDDataGridViewTextBoxColumn3
        '
        Me.FacturaIDDataGridViewTextBoxColumn3.DataPropertyName = "FacturaID"
        Me.FacturaIDDataGridViewTextBoxColumn3.HeaderText = "FacturaID"
        Me.FacturaIDDataGridViewTextBoxColumn3.Name = "FacturaIDDataGridViewTextBoxColumn3"
        Me.FacturaIDDataGridViewTextBoxColumn3.ReadOnly = True
        Me.FacturaIDDataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridView6
        '
        Me.DataGridView6.AllowUserToAddRows = False
        Me.DataGridView6.AllowUserToDeleteRows = False
        Me.DataGridView6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView6.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ModalitateDePlataDataGridViewTextBoxColumn, Me.DataDataGridViewTextBoxColumn10, Me.NumarDataGridViewTextBoxColumn9, Me.SerieDataGridViewTextBoxColumn7, Me.ReprezentandDataGridViewTextBoxColumn1, Me.ValoareDataGridViewTextBoxColumn3, Me.MonedaDataGridViewTextBoxColumn5, Me.EchivalentaLeiDataGridViewTextBoxColumn5, Me.TotalDataGridViewTextBoxColumn7, Me.ObservatiiDataGridViewTextBoxColumn2, Me.PlataIDDataGridViewTextBoxColumn, Me.FacturaIDDataGridViewTextBoxColumn4})
        Me.DataGridView6.DataSource = Me.PlatiBindingSource
        Me.DataGridView6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DataGridView6.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView6.Location = New System.Drawing.Point(3, 450)
        Me.DataGridView6.MultiSelect = False
        Me.DataGridView6.Name = "DataGridView6"
        Me.DataGridView6.ReadOnly = True
        Me.DataGridView6.RowHeadersVisible = False
        Me.DataGridView6.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView6.Size = New System.Drawing.Size(986, 200)
        Me.DataGridView6.TabIndex = 2
        '
        'ModalitateDePlataDataGridViewTextBoxColumn
        '
        Me.ModalitateDePlataDataGridViewTextBoxColumn.DataPropertyName = "ModalitateDePlata"
        Me.ModalitateDePlataDataGridViewTextBoxColumn.HeaderText = "Modalitate de plată"
        Me.ModalitateDePlataDataGridViewTextBoxColumn.Name = "ModalitateDePlataDataGridViewTextBoxColumn"
        Me.ModalitateDePlataDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DataDataGridViewTextBoxColumn10
        '
        Me.DataDataGridViewTextBoxColumn10.DataPropertyName = "Data"
        DataGridViewCellStyle58.Format = "dd.MM.yyyy"
        Me.DataDataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle58
        Me.DataDataGridViewTextBoxColumn10.HeaderText = "Data"
        Me.DataDataGridViewTextBoxColumn10.Name = "DataDataGridViewTextBoxColumn10"
        Me.DataDataGridViewTextBoxColumn10.ReadOnly = True
        '
        'NumarDataGridViewTextBoxColumn9
        '
        Me.NumarDataGridViewTextBoxColumn9.DataPropertyName = "Numar"
        Me.NumarDataGridViewTextBoxColumn9.HeaderText = "Număr"
        Me.NumarDataGridViewTextBoxColumn9.Name = "NumarDataGridViewTextBoxColumn9"
        Me.NumarDataGridViewTextBoxColumn9.ReadOnly = True
        '
        'SerieDataGridViewTextBoxColumn7
        '
        Me.SerieDataGridViewTextBoxColumn7.DataPropertyName = "Serie"
        Me.SerieDataGridViewTextBoxColumn7.HeaderText = "Serie"
        Me.SerieDataGridViewTextBoxColumn7.Name = "SerieDataGridViewTextBoxColumn7"
        Me.SerieDataGridViewTextBoxColumn7.ReadOnly = True
        '
        'ReprezentandDataGridViewTextBoxColumn1
        '
        Me.ReprezentandDataGridViewTextBoxColumn1.DataPropertyName = "Reprezentand"
        Me.ReprezentandDataGridViewTextBoxColumn1.HeaderText = "Reprezentând"
        Me.ReprezentandDataGridViewTextBoxColumn1.Name = "ReprezentandDataGridViewTextBoxColumn1"
        Me.ReprezentandDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'ValoareDataGridViewTextBoxColumn3
        '
        Me.ValoareDataGridViewTextBoxColumn3.DataPropertyName = "Valoare"
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle59.Format = "N2"
        Me.ValoareDataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle59
        Me.ValoareDataGridViewTextBoxColumn3.HeaderText = "Valoare"
        Me.ValoareDataGridViewTextBoxColumn3.Name = "ValoareDataGridViewTextBoxColumn3"
        Me.ValoareDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'MonedaDataGridViewTextBoxColumn5
        '
        Me.MonedaDataGridViewTextBoxColumn5.DataPropertyName = "Moneda"
        Me.MonedaDataGridViewTextBoxColumn5.HeaderText = "Moneda"
        Me.MonedaDataGridViewTextBoxColumn5.Name = "MonedaDataGridViewTextBoxColumn5"
        Me.MonedaDataGridViewTextBoxColumn5.ReadOnly = True
        '
        'EchivalentaLeiDataGridViewTextBoxColumn5
        '
        Me.EchivalentaLeiDataGridViewTextBoxColumn5.DataPropertyName = "EchivalentaLei"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle60.Format = "N2"
        Me.EchivalentaLeiDataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle60
        Me.EchivalentaLeiDataGridViewTextBoxColumn5.HeaderText = "Curs"
        Me.EchivalentaLeiDataGridViewTextBoxColumn5.Name = "EchivalentaLeiDataGridViewTextBoxColumn5"
        Me.EchivalentaLeiDataGridViewTextBoxColumn5.ReadOnly = True
        '
        'TotalDataGridViewTextBoxColumn7
        '
        Me.TotalDataGridViewTextBoxColumn7.DataPropertyName = "Total"
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle61.Format = "N2"
        Me.TotalDataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle61
        Me.TotalDataGridViewTextBoxColumn7.HeaderText = "Total"
        Me.TotalDataGridViewTextBoxColumn7.Name = "TotalDataGridViewTextBoxColumn7"
        Me.TotalDataGridViewTextBoxColumn7.ReadOnly = True
        '
        'ObservatiiDataGridViewTextBoxColumn2
        '
        Me.ObservatiiDataGridViewTextBoxColumn2.DataPropertyName = "Observatii"
        Me.ObservatiiDataGridViewTextBoxColumn2.HeaderText = "Observaţii"
        Me.ObservatiiDataGridViewTextBoxColumn2.Name = "ObservatiiDataGridViewTextBoxColumn2"
        Me.ObservatiiDataGridViewTextBoxColumn2.ReadOnly = True
        '
        'PlataIDDataGridViewTextBoxColumn
        '
        Me.PlataIDDataGridViewTextBoxColumn.DataPropertyName = "PlataID"
        Me.PlataIDDataGridViewTextBoxColumn.HeaderText = "PlataID"
        Me.PlataIDDataGridViewTextBoxColumn.Name = "PlataIDDataGridViewTextBoxColumn"
        Me.PlataIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.PlataIDDataGridViewTextBoxColumn.Visible = False
        '
        'FacturaIDDataGridViewTextBoxColumn4
        '
        Me.FacturaIDDataGridViewTextBoxColumn4.DataPropertyName = "FacturaID"
        Me.FacturaIDDataGridViewTextBoxColumn4.HeaderText = "FacturaID"
        Me.FacturaIDDataGridViewTextBoxColumn4.Name = "FacturaIDDataGridViewTextBoxColumn4"
        Me.FacturaIDDataGridViewTextBoxColumn4.ReadOnly = True
        Me.FacturaIDDataGridViewTextBoxColumn4.Visible = False
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.DataGridView8)
        Me.TabPage11.Controls.Add(Me.ToolStrip12)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(992, 650)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "Contracte beneficiari"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'ToolStrip12
        '
        Me.ToolStrip12.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton55, Me.ToolStripButton56, Me.ToolStripButton57, Me.ToolStripButton58, Me.ToolStripButton59})
        Me.ToolStrip12.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip12.Name = "ToolStrip12"
        Me.ToolStrip12.Size = New System.Drawing.Size(986, 25)
        Me.ToolStrip12.TabIndex = 0
        Me.ToolStrip12.Text = "ToolStrip12"
        '
        'ToolStripButton55
        '
        Me.ToolStripButton55.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton55.Name = "ToolStripButton55"
        Me.ToolStripButton55.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton55.Text = "&Adaugă"
        '
        'ToolStripButton56
        '
        Me.ToolStripButton56.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton56.Name = "ToolStripButton56"
        Me.ToolStripButton56.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripButton56.Text = "&Modifică"
        '
        'ToolStripButton57
        '
        Me.ToolStripButton57.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton57.Name = "ToolStripButton57"
        Me.ToolStripButton57.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton57.Text = "Ş&terge"
        '
        'ToolStripButton58
        '
        Me.ToolStripButton58.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton58.Name = "ToolStripButton58"
        Me.ToolStripButton58.Size = New System.Drawing.Size(56, 22)
        Me.ToolStripButton58.Text = "&Importă"
        '
        'ToolStripButton59
        '
        Me.ToolStripButton59.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton59.Name = "ToolStripButton59"
        Me.ToolStripButton59.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripButton59.Text = "&Tipăreşte"
        '
        'DataGridView8
        '
        Me.DataGridView8.AllowUserToAddRows = False
        Me.DataGridView8.AllowUserToDeleteRows = False
        Me.DataGridView8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView8.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ContractIDDataGridViewTextBoxColumn, Me.NumarDataGridViewTextBoxColumn10, Me.DataDataGridViewTextBoxColumn11, Me.BeneficiarDataGridViewTextBoxColumn, Me.TermenDePlataDataGridViewTextBoxColumn, Me.DescriereDataGridViewTextBoxColumn, Me.DataExpirariiDataGridViewTextBoxColumn, Me.NotificareInAvansDataGridViewTextBoxColumn, Me.LocatieDataGridViewTextBoxColumn, Me.ContractInDerulareDataGridViewCheckBoxColumn, Me.ContractDerulatDataGridViewCheckBoxColumn, Me.ObservatiiDataGridViewTextBoxColumn3, Me.ModificatDeDataGridViewTextBoxColumn6, Me.DataOraModificareDataGridViewTextBoxColumn6})
        Me.DataGridView8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView8.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView8.Location = New System.Drawing.Point(3, 28)
        Me.DataGridView8.MultiSelect = False
        Me.DataGridView8.Name = "DataGridView8"
        Me.DataGridView8.ReadOnly = True
        Me.DataGridView8.RowHeadersVisible = False
        Me.DataGridView8.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView8.Size = New System.Drawing.Size(986, 619)
        Me.DataGridView8.TabIndex = 1
        '
        'ContractIDDataGridViewTextBoxColumn
        '
        Me.ContractIDDataGridViewTextBoxColumn.DataPropertyName = "ContractID"
        Me.ContractIDDataGridViewTextBoxColumn.HeaderText = "ContractID"
        Me.ContractIDDataGridViewTextBoxColumn.Name = "ContractIDDataGridViewTextBoxColumn"
        Me.ContractIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.ContractIDDataGridViewTextBoxColumn.Visible = False
        '
        'NumarDataGridViewTextBoxColumn10
        '
        Me.NumarDataGridViewTextBoxColumn10.DataPropertyName = "Numar"
        Me.NumarDataGridViewTextBoxColumn10.HeaderText = "Număr"
        Me.NumarDataGridViewTextBoxColumn10.Name = "NumarDataGridViewTextBoxColumn10"
        Me.NumarDataGridViewTextBoxColumn10.ReadOnly = True
        '
        'DataDataGridViewTextBoxColumn11
        '
        Me.DataDataGridViewTextBoxColumn11.DataPropertyName = "Data"
        DataGridViewCellStyle62.Format = "dd.MM.yyyy"
        Me.DataDataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle62
        Me.DataDataGridViewTextBoxColumn11.HeaderText = "Data"
        Me.DataDataGridViewTextBoxColumn11.Name = "DataDataGridViewTextBoxColumn11"
        Me.DataDataGridViewTextBoxColumn11.ReadOnly = True
        '
        'BeneficiarDataGridViewTextBoxColumn
        '
        Me.BeneficiarDataGridViewTextBoxColumn.DataPropertyName = "Beneficiar"
        Me.BeneficiarDataGridViewTextBoxColumn.HeaderText = "Beneficiar"
        Me.BeneficiarDataGridViewTextBoxColumn.Name = "BeneficiarDataGridViewTextBoxColumn"
        Me.BeneficiarDataGridViewTextBoxColumn.ReadOnly = True
        '
        'TermenDePlataDataGridViewTextBoxColumn
        '
        Me.TermenDePlataDataGridViewTextBoxColumn.DataPropertyName = "TermenDePlata"
        Me.TermenDePlataDataGridViewTextBoxColumn.HeaderText = "Termen de plată (zile)"
        Me.TermenDePlataDataGridViewTextBoxColumn.Name = "TermenDePlataDataGridViewTextBoxColumn"
        Me.TermenDePlataDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DescriereDataGridViewTextBoxColumn
        '
        Me.DescriereDataGridViewTextBoxColumn.DataPropertyName = "Descriere"
        Me.DescriereDataGridViewTextBoxColumn.HeaderText = "Descriere"
        Me.DescriereDataGridViewTextBoxColumn.Name = "DescriereDataGridViewTextBoxColumn"
        Me.DescriereDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DataExpirariiDataGridViewTextBoxColumn
        '
        Me.DataExpirariiDataGridViewTextBoxColumn.DataPropertyName = "DataExpirarii"
        DataGridViewCellStyle63.Format = "dd.MM.yyyy"
        Me.DataExpirariiDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle63
        Me.DataExpirariiDataGridViewTextBoxColumn.HeaderText = "Data expirării"
        Me.DataExpirariiDataGridViewTextBoxColumn.Name = "DataExpirariiDataGridViewTextBoxColumn"
        Me.DataExpirariiDataGridViewTextBoxColumn.ReadOnly = True
        '
        'NotificareInAvansDataGridViewTextBoxColumn
        '
        Me.NotificareInAvansDataGridViewTextBoxColumn.DataPropertyName = "NotificareInAvans"
        Me.NotificareInAvansDataGridViewTextBoxColumn.HeaderText = "Notificare în avans (zile)"
        Me.NotificareInAvansDataGridViewTextBoxColumn.Name = "NotificareInAvansDataGridViewTextBoxColumn"
        Me.NotificareInAvansDataGridViewTextBoxColumn.ReadOnly = True
        '
        'LocatieDataGridViewTextBoxColumn
        '
        Me.LocatieDataGridViewTextBoxColumn.DataPropertyName = "Locatie"
        Me.LocatieDataGridViewTextBoxColumn.HeaderText = "Locaţie"
        Me.LocatieDataGridViewTextBoxColumn.Name = "LocatieDataGridViewTextBoxColumn"
        Me.LocatieDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ContractInDerulareDataGridViewCheckBoxColumn
        '
        Me.ContractInDerulareDataGridViewCheckBoxColumn.DataPropertyName = "ContractInDerulare"
        Me.ContractInDerulareDataGridViewCheckBoxColumn.HeaderText = "În derulare"
        Me.ContractInDerulareDataGridViewCheckBoxColumn.Name = "ContractInDerulareDataGridViewCheckBoxColumn"
        Me.ContractInDerulareDataGridViewCheckBoxColumn.ReadOnly = True
        '
        'ContractDerulatDataGridViewCheckBoxColumn
        '
        Me.ContractDerulatDataGridViewCheckBoxColumn.DataPropertyName = "ContractDerulat"
        Me.ContractDerulatDataGridViewCheckBoxColumn.HeaderText = "Derulat"
        Me.ContractDerulatDataGridViewCheckBoxColumn.Name = "ContractDerulatDataGridViewCheckBoxColumn"
        Me.ContractDerulatDataGridViewCheckBoxColumn.ReadOnly = True
        '
        'ObservatiiDataGridViewTextBoxColumn3
        '
        Me.ObservatiiDataGridViewTextBoxColumn3.DataPropertyName = "Observatii"
        Me.ObservatiiDataGridViewTextBoxColumn3.HeaderText = "Observaţii"
        Me.ObservatiiDataGridViewTextBoxColumn3.Name = "ObservatiiDataGridViewTextBoxColumn3"
        Me.ObservatiiDataGridViewTextBoxColumn3.ReadOnly = True
        '
        'ModificatDeDataGridViewTextBoxColumn6
        '
        Me.ModificatDeDataGridViewTextBoxColumn6.DataPropertyName = "ModificatDe"
        Me.ModificatDeDataGridViewTextBoxColumn6.HeaderText = "Modificat de"
        Me.ModificatDeDataGridViewTextBoxColumn6.Name = "ModificatDeDataGridViewTextBoxColumn6"
        Me.ModificatDeDataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataOraModificareDataGridViewTextBoxColumn6
        '
        Me.DataOraModificareDataGridViewTextBoxColumn6.DataPropertyName = "DataOraModificare"
        DataGridViewCellStyle64.Format = "dd.MM.yyyy HH:mm"
        Me.DataOraModificareDataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle64
        Me.DataOraModificareDataGridViewTextBoxColumn6.HeaderText = "Data modificării"
        Me.DataOraModificareDataGridViewTextBoxColumn6.Name = "DataOraModificareDataGridViewTextBoxColumn6"
        Me.DataOraModificareDataGridViewTextBoxColumn6.ReadOnly = True
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.DataGridView16)
        Me.TabPage12.Controls.Add(Me.ToolStrip13)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(992, 650)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "Contracte furnizori"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'ToolStrip13
        '
        Me.ToolStrip13.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton60, Me.ToolStripButton61, Me.ToolStripButton62, Me.ToolStripButton63, Me.ToolStripButton64})
        Me.ToolStrip13.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip13.Name = "ToolStrip13"
        Me.ToolStrip13.Size = New System.Drawing.Size(986, 25)
        Me.ToolStrip13.TabIndex = 0
        Me.ToolStrip13.Text = "ToolStrip13"
        '
        'ToolStripButton60
        '
        Me.ToolStripButton60.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton60.Name = "ToolStripButton60"
        Me.ToolStripButton60.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton60.Text = "&Adaugă"
        '
        'ToolStripButton61
        '
        Me.ToolStripButton61.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton61.Name = "ToolStripButton61"
        Me.ToolStripButton61.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripButton61.Text = "&Modifică"
        '
        'ToolStripButton62
        '
        Me.ToolStripButton62.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton62.Name = "ToolStripButton62"
        Me.ToolStripButton62.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton62.Text = "Ş&terge"
        '
        'ToolStripButton63
        '
        Me.ToolStripButton63.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton63.Name = "ToolStripButton63"
        Me.ToolStripButton63.Size = New System.Drawing.Size(56, 22)
        Me.ToolStripButton63.Text = "&Importă"
        '
        'ToolStripButton64
        '
        Me.ToolStripButton64.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton64.Name = "ToolStripButton64"
        Me.ToolStripButton64.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripButton64.Text = "&Tipăreşte"
        '
        'DataGridView16
        '
        Me.DataGridView16.AllowUserToAddRows = False
        Me.DataGridView16.AllowUserToDeleteRows = False
        Me.DataGridView16.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView16.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ContractIDDataGridViewTextBoxColumn1, Me.NumarDataGridViewTextBoxColumn11, Me.DataDataGridViewTextBoxColumn12, Me.FurnizorDataGridViewTextBoxColumn1, Me.TermenDePlataDataGridViewTextBoxColumn1, Me.DescriereDataGridViewTextBoxColumn1, Me.DataExpirariiDataGridViewTextBoxColumn1, Me.NotificareInAvansDataGridViewTextBoxColumn1, Me.LocatieDataGridViewTextBoxColumn1, Me.ContractInDerulareDataGridViewCheckBoxColumn1, Me.ContractDerulatDataGridViewCheckBoxColumn1, Me.ObservatiiDataGridViewTextBoxColumn4, Me.ModificatDeDataGridViewTextBoxColumn7, Me.DataOraModificareDataGridViewTextBoxColumn7})
        Me.DataGridView16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView16.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView16.Location = New System.Drawing.Point(3, 28)
        Me.DataGridView16.MultiSelect = False
        Me.DataGridView16.Name = "DataGridView16"
        Me.DataGridView16.ReadOnly = True
        Me.DataGridView16.RowHeadersVisible = False
        Me.DataGridView16.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView16.Size = New System.Drawing.Size(986, 619)
        Me.DataGridView16.TabIndex = 1
        '
        'ContractIDDataGridViewTextBoxColumn1
        '
        Me.ContractIDDataGridViewTextBoxColumn1.DataPropertyName = "ContractID"
        Me.ContractIDDataGridViewTextBoxColumn1.HeaderText = "ContractID"
        Me.ContractIDDataGridViewTextBoxColumn1.Name = "ContractIDDataGridViewTextBoxColumn1"
        Me.ContractIDDataGridViewTextBoxColumn1.ReadOnly = True
        Me.ContractIDDataGridViewTextBoxColumn1.Visible = False
        '
        'NumarDataGridViewTextBoxColumn11
        '
        Me.NumarDataGridViewTextBoxColumn11.DataPropertyName = "Numar"
        Me.NumarDataGridViewTextBoxColumn11.HeaderText = "Număr"
        Me.NumarDataGridViewTextBoxColumn11.Name = "NumarDataGridViewTextBoxColumn11"
        Me.NumarDataGridViewTextBoxColumn11.ReadOnly = True
        '
        'DataDataGridViewTextBoxColumn12
        '
        Me.DataDataGridViewTextBoxColumn12.DataPropertyName = "Data"
        DataGridViewCellStyle65.Format = "dd.MM.yyyy"
        Me.DataDataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle65
        Me.DataDataGridViewTextBoxColumn12.HeaderText = "Data"
        Me.DataDataGridViewTextBoxColumn12.Name = "DataDataGridViewTextBoxColumn12"
        Me.DataDataGridViewTextBoxColumn12.ReadOnly = True
        '
        'FurnizorDataGridViewTextBoxColumn1
        '
        Me.FurnizorDataGridViewTextBoxColumn1.DataPropertyName = "Furnizor"
        Me.FurnizorDataGridViewTextBoxColumn1.HeaderText = "Furnizor"
        Me.FurnizorDataGridViewTextBoxColumn1.Name = "FurnizorDataGridViewTextBoxColumn1"
        Me.FurnizorDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'TermenDePlataDataGridViewTextBoxColumn1
        '
        Me.TermenDePlataDataGridViewTextBoxColumn1.DataPropertyName = "TermenDePlata"
        Me.TermenDePlataDataGridViewTextBoxColumn1.HeaderText = "Termen de plată (zile)"
        Me.TermenDePlataDataGridViewTextBoxColumn1.Name = "TermenDePlataDataGridViewTextBoxColumn1"
        Me.TermenDePlataDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DescriereDataGridViewTextBoxColumn1
        '
        Me.DescriereDataGridViewTextBoxColumn1.DataPropertyName = "Descriere"
        Me.DescriereDataGridViewTextBoxColumn1.HeaderText = "Descriere"
        Me.DescriereDataGridViewTextBoxColumn1.Name = "DescriereDataGridViewTextBoxColumn1"
        Me.DescriereDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataExpirariiDataGridViewTextBoxColumn1
        '
        Me.DataExpirariiDataGridViewTextBoxColumn1.DataPropertyName = "DataExpirarii"
        DataGridViewCellStyle66.Format = "dd.MM.yyyy"
        Me.DataExpirariiDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle66
        Me.DataExpirariiDataGridViewTextBoxColumn1.HeaderText = "Data expirării"
        Me.DataExpirariiDataGridViewTextBoxColumn1.Name = "DataExpirariiDataGridViewTextBoxColumn1"
        Me.DataExpirariiDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'NotificareInAvansDataGridViewTextBoxColumn1
        '
        Me.NotificareInAvansDataGridViewTextBoxColumn1.DataPropertyName = "NotificareInAvans"
        Me.NotificareInAvansDataGridViewTextBoxColumn1.HeaderText = "Notificare în avans (zile)"
        Me.NotificareInAvansDataGridViewTextBoxColumn1.Name = "NotificareInAvansDataGridViewTextBoxColumn1"
        Me.NotificareInAvansDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'LocatieDataGridViewTextBoxColumn1
        '
        Me.LocatieDataGridViewTextBoxColumn1.DataPropertyName = "Locatie"
        Me.LocatieDataGridViewTextBoxColumn1.HeaderText = "Locaţie"
        Me.LocatieDataGridViewTextBoxColumn1.Name = "LocatieDataGridViewTextBoxColumn1"
        Me.LocatieDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'ContractInDerulareDataGridViewCheckBoxColumn1
        '
        Me.ContractInDerulareDataGridViewCheckBoxColumn1.DataPropertyName = "ContractInDerulare"
        Me.ContractInDerulareDataGridViewCheckBoxColumn1.HeaderText = "În derulare"
        Me.ContractInDerulareDataGridViewCheckBoxColumn1.Name = "ContractInDerulareDataGridViewCheckBoxColumn1"
        Me.ContractInDerulareDataGridViewCheckBoxColumn1.ReadOnly = True
        '
        'ContractDerulatDataGridViewCheckBoxColumn1
        '
        Me.ContractDerulatDataGridViewCheckBoxColumn1.DataPropertyName = "ContractDerulat"
        Me.ContractDerulatDataGridViewCheckBoxColumn1.HeaderText = "Derulat"
        Me.ContractDerulatDataGridViewCheckBoxColumn1.Name = "ContractDerulatDataGridViewCheckBoxColumn1"
        Me.ContractDerulatDataGridViewCheckBoxColumn1.ReadOnly = True
        '
        'ObservatiiDataGridViewTextBoxColumn4
        '
        Me.ObservatiiDataGridViewTextBoxColumn4.DataPropertyName = "Observatii"
        Me.ObservatiiDataGridViewTextBoxColumn4.HeaderText = "Observaţii"
        Me.ObservatiiDataGridViewTextBoxColumn4.Name = "ObservatiiDataGridViewTextBoxColumn4"
        Me.ObservatiiDataGridViewTextBoxColumn4.ReadOnly = True
        '
        'ModificatDeDataGridViewTextBoxColumn7
        '
        Me.ModificatDeDataGridViewTextBoxColumn7.DataPropertyName = "ModificatDe"
        Me.ModificatDeDataGridViewTextBoxColumn7.HeaderText = "Modificat de"
        Me.ModificatDeDataGridViewTextBoxColumn7.Name = "ModificatDeDataGridViewTextBoxColumn7"
        Me.ModificatDeDataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataOraModificareDataGridViewTextBoxColumn7
        '
        Me.DataOraModificareDataGridViewTextBoxColumn7.DataPropertyName = "DataOraModificare"
        DataGridViewCellStyle67.Format = "dd.MM.yyyy HH:mm"
        Me.DataOraModificareDataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle67
        Me.DataOraModificareDataGridViewTextBoxColumn7.HeaderText = "Data modificării"
        Me.DataOraModificareDataGridViewTextBoxColumn7.Name = "DataOraModificareDataGridViewTextBoxColumn7"
        Me.DataOraModificareDataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DsFacturi
        '
        Me.DsFacturi.DataSetName = "dsFacturi"
        Me.DsFacturi.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'FacturiBindingSource
        '
        Me.FacturiBindingSource.DataMember = "Facturi"
        Me.FacturiBindingSource.DataSource = Me.DsFacturi
        '
        'DsProforme
        '
        Me.DsProforme.DataSetName = "dsProforme"
        Me.DsProforme.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ProformeBindingSource
        '
        Me.ProformeBindingSource.DataMember = "Proforme"
        Me.ProformeBindingSource.DataSource = Me.DsProforme
        '
        'ProformeTableAdapter
        '
        Me.ProformeTableAdapter.ClearBeforeFill = True
        '
        'DsChitante
        '
        Me.DsChitante.DataSetName = "dsChitante"
        Me.DsChitante.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ChitanteBindingSource
        '
        Me.ChitanteBindingSource.DataMember = "Chitante"
        Me.ChitanteBindingSource.DataSource = Me.DsChitante
        '
        'DsAvize
        '
        Me.DsAvize.DataSetName = "dsAvize"
        Me.DsAvize.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'AvizeBindingSource
        '
        Me.AvizeBindingSource.DataMember = "Avize"
        Me.AvizeBindingSource.DataSource = Me.DsAvize
        '
        'AvizeTableAdapter
        '
        Me.AvizeTableAdapter.ClearBeforeFill = True
        '
        'DsComenziClient
        '
        Me.DsComenziClient.DataSetName = "dsComenziClient"
        Me.DsComenziClient.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ComenziClientBindingSource
        '
        Me.ComenziClientBindingSource.DataMember = "ComenziClient"
        Me.ComenziClientBindingSource.DataSource = Me.DsComenziClient
        '
        'DsMonetare
        '
        Me.DsMonetare.DataSetName = "dsMonetare"
        Me.DsMonetare.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'MonetareBindingSource
        '
        Me.MonetareBindingSource.DataMember = "Monetare"
        Me.MonetareBindingSource.DataSource = Me.DsMonetare
        '
        'MonetareTableAdapter
        '
        Me.MonetareTableAdapter.ClearBeforeFill = True
        '
        'DsFacturiFurnizori
        '
        Me.DsFacturiFurnizori.DataSetName = "dsFacturiFurnizori"
        Me.DsFacturiFurnizori.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'FacturiFurnizoriBindingSource
        '
        Me.FacturiFurnizoriBindingSource.DataMember = "FacturiFurnizori"
        Me.FacturiFurnizoriBindingSource.DataSource = Me.DsFacturiFurnizori
        '
        'FacturiFurnizoriTableAdapter
        '
        Me.FacturiFurnizoriTableAdapter.ClearBeforeFill = True
        '
        'DsSituatieFacturi
        '
        Me.DsSituatieFacturi.DataSetName = "dsSituatieFacturi"
        Me.DsSituatieFacturi.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SituatieFacturiBindingSource
        '
        Me.SituatieFacturiBindingSource.DataMember = "SituatieFacturi"
        Me.SituatieFacturiBindingSource.DataSource = Me.DsSituatieFacturi
        '
        'DsIncasari
        '
        Me.DsIncasari.DataSetName = "dsIncasari"
        Me.DsIncasari.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'IncasariBindingSource
        '
        Me.IncasariBindingSource.DataMember = "Incasari"
        Me.IncasariBindingSource.DataSource = Me.DsIncasari
        '
        'DsPlati
        '
        Me.DsPlati.DataSetName = "dsPlati"
        Me.DsPlati.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'PlatiBindingSource
        '
        Me.PlatiBindingSource.DataMember = "Plati"
        Me.PlatiBindingSource.DataSource = Me.DsPlati
        '
        'FacturiTableAdapter
        '
        Me.FacturiTableAdapter.ClearBeforeFill = True
        '
        'ChitanteTableAdapter
        '
        Me.ChitanteTableAdapter.ClearBeforeFill = True
        '
        'ComenziClientTableAdapter
        '
        Me.ComenziClientTableAdapter.ClearBeforeFill = True
        '
        'SituatieFacturiTableAdapter
        '
        Me.SituatieFacturiTableAdapter.ClearBeforeFill = True
        '
        'IncasariTableAdapter
        '
        Me.IncasariTableAdapter.ClearBeforeFill = True
        '
        'PlatiTableAdapter
        '
        Me.PlatiTableAdapter.ClearBeforeFill = True
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "PDF - Fişier PDF|*.pdf"
        Me.SaveFileDialog1.Title = "Exportă"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ixmeLia"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.ToolStrip7.ResumeLayout(False)
        Me.ToolStrip7.PerformLayout()
        Me.ToolStrip8.ResumeLayout(False)
        Me.ToolStrip8.PerformLayout()
        Me.ToolStrip9.ResumeLayout(False)
        Me.ToolStrip9.PerformLayout()
        Me.ToolStrip10.ResumeLayout(False)
        Me.ToolStrip10.PerformLayout()
        Me.ToolStrip11.ResumeLayout(False)
        Me.ToolStrip11.PerformLayout()
        Me.ToolStrip12.ResumeLayout(False)
        Me.ToolStrip12.PerformLayout()
        Me.ToolStrip13.ResumeLayout(False)
        Me.ToolStrip13.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsFacturi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FacturiBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsProforme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProformeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsChitante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChitanteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAvize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AvizeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsComenziClient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComenziClientBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsMonetare, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MonetareBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsFacturiFurnizori, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FacturiFurnizoriBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSituatieFacturi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SituatieFacturiBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsIncasari, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IncasariBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsPlati, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlatiBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FisierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateImpliciteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents IesireToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NomenclatoareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClientiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FurnizoriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PersoaneDeContactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DelegatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AngajatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProduseServiciiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConturiBancareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RapoarteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturiEmiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturiEmisePerCumparatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturiEmisePerJudetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturiEmisePeValutaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturiEmisePerCumparatorSiValutaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturiAnulateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturiAnulatePerCumparatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturiSiProformeEmisePerCumparatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProformeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProformeEmiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChitanteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChitanteEmiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChitanteEmisePerCumparatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChitanteEmisePeValutaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChitanteEmisePerCumparatorSiValutaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChitanteAnulateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChitanteAnulatePerCumparatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AvizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AvizeEmiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AvizeEmisePerCumparatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AvizeAnulateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AvizeAnulatePerCumparatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComenziClientToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComenziClientEmiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComenziClientPerCumparatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComenziClientPeStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComenziClientPerCumparatorSiStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvoicesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvoicesPeValutaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvoicesPerClientSiValutaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ProduseSiServiciiFacturateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SituatiiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SituatieFacturiEmiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SituatieFacturiEmisePePerioadaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SituatieFacturiEmisePerCumparatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SituatieFacturiEmisePeStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SituatieFacturiEmisePerCumparatorSiStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SituatieFacturiFurnizoriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SituatieFacturiFurnizoriPePerioadaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SituatieFacturiFurnizoriPerFurnizorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SituatieFacturiFurnizoriPeStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SituatieFacturiFurnizoriPerFurnizorSiStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SituatieIncasariToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SituatieIncasariPePerioadaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SituatieIncasariPerCumparatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SituatiePlatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SituatiePlatiPePerioadaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SituatiePlatiPerFurnizorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GraficeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GraficFacturiEmiseAnualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GraficFacturiEmiseAnualValutaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GraficFacturiEmiseSemestrialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GraficFacturiEmiseCuaternarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GraficFacturiEmiseTrimestrialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GraficFacturiEmiseBimestrialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GraficFaraTVAFacturiEmiseAnualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GraficTVAFacturiEmiseAnualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GraficChitanteEmiseAnualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GraficChitanteEmiseAnualValutaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstrumenteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturareMultiplaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CautareAvansataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UtilizatoriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JurnalActivitateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActualizareAplicatieToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents FacturaA4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturaA5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturaA7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturaSiChitantaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ProformaA4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProformaA5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProformaA7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip5 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton3 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AvizA4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AvizA5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AvizA7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton21 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton22 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton67 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip6 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton23 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton24 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton25 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton26 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton27 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton28 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton29 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton68 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip7 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton30 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton31 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton32 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton33 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton34 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton35 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip8 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton36 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton37 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton38 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton39 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton40 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip9 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton41 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton42 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton43 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip10 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton44 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton45 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton46 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton47 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip11 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton48 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton49 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton50 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton51 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton52 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton53 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton54 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip12 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton55 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton56 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton57 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton58 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton59 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip13 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton60 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton61 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton62 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton63 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton64 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox60 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox61 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox62 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox63 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox64 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox65 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton65 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton66 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents SerieDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumarDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chk_DataScadentaDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataScadentaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CumparatorDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NrRegComDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIF_CNPDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SediulDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JudetulDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContulDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BancaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumeDelegatDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SeriaBI_CIDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumarBI_CIDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EliberatDeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MijlocDeTranportDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NrMijlocDeTransportDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataOraExpeditieDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValoareFaraTVADataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValoareTVADataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MentiuniDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chk_ChitantaDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Numar_ChitantaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Serie_ChitantaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Data_ChitantaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MonedaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EchivalentaLEIDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IntocmitDeNumeleDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IntocmitDeTipActDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IntocmitDeActSeriaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IntocmitDeActNumarDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IntocmitDeCNPDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModificatDeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataOraModificareDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FacturaIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents NumarDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chk_DataScadentaDataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataScadentaDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CumparatorDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NrRegComDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIF_CNPDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SediulDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JudetulDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContulDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BancaDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumeDelegatDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SeriaBI_CIDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumarBI_CIDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EliberatDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MijlocDeTranportDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NrMijlocDeTransportDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataOraExpeditieDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValoareFaraTVADataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValoareTVADataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MentiuniDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MonedaDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EchivalentaLeiDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IntocmitDeNumeleDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IntocmitDeTipActDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IntocmitDeActSeriaDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IntocmitDeActNumarDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IntocmitDeCNPDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModificatDeDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataOraModificareDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProformaIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents SerieDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumarDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CumparatorDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NrRegComDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIF_CNPDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SediulDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JudetulDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SumaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MonedaDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EchivalentaLEIDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReprezentandDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModificatDeDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataOraModificareDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChitantaIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView10 As System.Windows.Forms.DataGridView
    Friend WithEvents SerieDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumarDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CumparatorDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NrRegComDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIF_CNPDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SediulDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JudetulDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContulDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BancaDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumeDelegatDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SeriaBI_CIDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumarBI_CIDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EliberatDeDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MijlocDeTranportDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NrMijlocDeTransportDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataOraExpeditieDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MentiuniDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IntocmitDeNumeleDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IntocmitDeTipActDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IntocmitDeActSeriaDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IntocmitDeActNumarDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IntocmitDeCNPDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModificatDeDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataOraModificareDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AvizIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView17 As System.Windows.Forms.DataGridView
    Friend WithEvents StatusDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumarDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TermenDeLivrare_ChkDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents TermenDeLivrareDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CumparatorDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NrRegComDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIF_CNPDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SediulDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JudetulDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContulDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BancaDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MentiuniDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModificatDeDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataOraModificareDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComandaClientIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView11 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents SerieDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumarDataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataDataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MagazinDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CasaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Buc500LEIDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total500LEIDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Buc200LEIDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total200LEIDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Buc100LEIDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total100LEIDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Buc50LEIDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total50LEIDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Buc10LEIDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total10LEIDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Buc5LEIDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total5LEIDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Buc1LEUDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total1LEUDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Buc50BaniDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total50BaniDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Buc10BaniDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total10BaniDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Buc5BaniDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total5BaniDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Buc1BanDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total1BanDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MonetarIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView13 As System.Windows.Forms.DataGridView
    Friend WithEvents TipActDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NrActDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataDataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExplicatiiDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IncasariDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlatiDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView5 As System.Windows.Forms.DataGridView
    Friend WithEvents SerieDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumarDataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataDataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataScadentaDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CumparatorDataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NrRegComDataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIF_CNPDataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValoareDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AchitatDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RestDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusDataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FacturaIDDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView14 As System.Windows.Forms.DataGridView
    Friend WithEvents TipIncasareDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumarDataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerieDataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataDataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValoareDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MonedaDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EchivalentaLeiDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObservatiiDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IncasareIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FacturaIDDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView7 As System.Windows.Forms.DataGridView
    Friend WithEvents SerieDataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumarDataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataDataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chk_DataScadentaDataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataScadentaDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FurnizorDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NrORCDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIF_CUIDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdresaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValoareFaraTVADataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValoareTVADataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MonedaDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EchivalentaLEIDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValoareDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AchitatDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RestDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObservatiiDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusDataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModificatDeDataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataOraModificareDataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FacturaIDDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView6 As System.Windows.Forms.DataGridView
    Friend WithEvents ModalitateDePlataDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataDataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumarDataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerieDataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReprezentandDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValoareDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MonedaDataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EchivalentaLeiDataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObservatiiDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlataIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FacturaIDDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView8 As System.Windows.Forms.DataGridView
    Friend WithEvents ContractIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumarDataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataDataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BeneficiarDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TermenDePlataDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriereDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataExpirariiDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotificareInAvansDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LocatieDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContractInDerulareDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ContractDerulatDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ObservatiiDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModificatDeDataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataOraModificareDataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView16 As System.Windows.Forms.DataGridView
    Friend WithEvents ContractIDDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumarDataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataDataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FurnizorDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TermenDePlataDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriereDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataExpirariiDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotificareInAvansDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LocatieDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContractInDerulareDataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ContractDerulatDataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ObservatiiDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModificatDeDataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataOraModificareDataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DsFacturi As ixmeLia.dsFacturi
    Friend WithEvents FacturiBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsProforme As ixmeLia.dsProforme
    Friend WithEvents ProformeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ProformeTableAdapter As ixmeLia.dsProformeTableAdapters.ProformeTableAdapter
    Friend WithEvents DsChitante As ixmeLia.dsChitante
    Friend WithEvents ChitanteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsAvize As ixmeLia.dsAvize
    Friend WithEvents AvizeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents AvizeTableAdapter As ixmeLia.dsAvizeTableAdapters.AvizeTableAdapter
    Friend WithEvents DsComenziClient As ixmeLia.dsComenziClient
    Friend WithEvents ComenziClientBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsMonetare As ixmeLia.dsMonetare
    Friend WithEvents MonetareBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MonetareTableAdapter As ixmeLia.dsMonetareTableAdapters.MonetareTableAdapter
    Friend WithEvents DsFacturiFurnizori As ixmeLia.dsFacturiFurnizori
    Friend WithEvents FacturiFurnizoriBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents FacturiFurnizoriTableAdapter As ixmeLia.dsFacturiFurnizoriTableAdapters.FacturiFurnizoriTableAdapter
    Friend WithEvents DsSituatieFacturi As ixmeLia.dsSituatieFacturi
    Friend WithEvents SituatieFacturiBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsIncasari As ixmeLia.dsIncasari
    Friend WithEvents IncasariBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsPlati As ixmeLia.dsPlati
    Friend WithEvents PlatiBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents FacturiTableAdapter As ixmeLia.dsFacturiTableAdapters.FacturiTableAdapter
    Friend WithEvents ChitanteTableAdapter As ixmeLia.dsChitanteTableAdapters.ChitanteTableAdapter
    Friend WithEvents ComenziClientTableAdapter As ixmeLia.dsComenziClientTableAdapters.ComenziClientTableAdapter
    Friend WithEvents SituatieFacturiTableAdapter As ixmeLia.dsSituatieFacturiTableAdapters.SituatieFacturiTableAdapter
    Friend WithEvents IncasariTableAdapter As ixmeLia.dsIncasariTableAdapters.IncasariTableAdapter
    Friend WithEvents PlatiTableAdapter As ixmeLia.dsPlatiTableAdapters.PlatiTableAdapter
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
