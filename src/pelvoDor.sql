-- pelvoDor: the database of ixmeLia (SQL Server). Every table, column and type that the program's datasets,
-- TableAdapters and SQL use. On SQL Server: CREATE DATABASE pelvoDor, then run this script in it.
-- The SQL Server stand-in (stubs/SqlServer) runs it for each database it makes.

CREATE TABLE [dbo].[Utilizatori] (
    [UtilizatorID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Utilizator] [varchar](100) NULL,
    [Parola] [varchar](250) NULL,
    [TipUtilizator] [nvarchar](150) NULL,
    [Nume] [nvarchar](150) NULL,
    [Functie] [nvarchar](100) NULL,
    [NrMarca] [varchar](50) NULL,
    [Email] [nvarchar](250) NULL,
    [Observatii] [nvarchar](max) NULL,
    [SchimbaParola] [bit] NULL,
    [ModificatDe] [nvarchar](150) NULL,
    [DataOraModificare] [smalldatetime] NULL
)
GO

CREATE TABLE [dbo].[Drepturi] (
    [DreptID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [UtilizatorID] [int] NULL,
    [Meniu] [nvarchar](50) NULL,
    [Adauga] [bit] NULL,
    [Modifica] [bit] NULL,
    [Sterge] [bit] NULL,
    [Anuleaza] [bit] NULL,
    [Tipareste] [bit] NULL,
    [Exporta] [bit] NULL,
    [Expediaza] [bit] NULL
)
GO

CREATE TABLE [dbo].[DrepturiNomenclator] (
    [DreptNomenclatorID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [UtilizatorID] [int] NULL,
    [Meniu] [nvarchar](50) NULL,
    [Importa] [bit] NULL,
    [Exporta] [bit] NULL,
    [Adauga] [bit] NULL,
    [Modifica] [bit] NULL,
    [Sterge] [bit] NULL,
    [Expediaza] [bit] NULL,
    [Tipareste] [bit] NULL
)
GO

CREATE TABLE [dbo].[AlteDrepturi] (
    [AltDreptID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [UtilizatorID] [int] NULL,
    [Meniu] [nvarchar](50) NULL,
    [Drept] [bit] NULL
)
GO

CREATE TABLE [dbo].[JurnalActivitate] (
    [ActivitateID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Operatiune] [nvarchar](150) NULL,
    [TipDocument] [nvarchar](50) NULL,
    [IdentificareDocument] [nvarchar](50) NULL,
    [Utilizator] [nvarchar](150) NULL,
    [DataOraOperatiune] [smalldatetime] NULL
)
GO

CREATE TABLE [dbo].[Firme] (
    [FirmaID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Activ] [bit] NULL,
    [Denumire] [nvarchar](250) NULL,
    [NrRegCom] [varchar](50) NULL,
    [CIF_CNP] [varchar](50) NULL,
    [Sediul] [nvarchar](250) NULL,
    [Judetul] [nvarchar](50) NULL,
    [Banca1] [nvarchar](150) NULL,
    [Valuta1] [varchar](10) NULL,
    [ContIBAN1] [varchar](50) NULL,
    [Banca2] [nvarchar](150) NULL,
    [Valuta2] [varchar](10) NULL,
    [ContIBAN2] [varchar](50) NULL,
    [Banca3] [nvarchar](150) NULL,
    [Valuta3] [varchar](10) NULL,
    [ContIBAN3] [varchar](50) NULL,
    [CapitalSocial] [nvarchar](50) NULL,
    [PunctDeLucru] [nvarchar](250) NULL,
    [AlteInformatii] [nvarchar](250) NULL,
    [PlatitorDeTVA] [bit] NULL,
    [CodActivare] [varchar](50) NULL,
    [Sigla] [image] NULL,
    [Fundal] [image] NULL,
    [SerieFacturi] [nvarchar](50) NULL,
    [NumarPornireFacturi] [int] NULL,
    [SerieChitante] [nvarchar](50) NULL,
    [NumarPornireChitante] [int] NULL,
    [SerieAvize] [nvarchar](50) NULL,
    [NumarPornireAvize] [int] NULL,
    [SerieMonetare] [nvarchar](50) NULL,
    [NumarPornireMonetare] [int] NULL,
    [NumarPornireProforme] [int] NULL,
    [NumarPornireInvoices] [int] NULL,
    [SemnaturaStampila] [image] NULL
)
GO

CREATE TABLE [dbo].[Conturi] (
    [ContID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ContIBAN] [varchar](50) NULL,
    [Banca] [nvarchar](150) NULL,
    [Valuta] [varchar](10) NULL,
    [Observatii] [nvarchar](max) NULL,
    [ModificatDe] [nvarchar](150) NULL,
    [DataOraModificare] [smalldatetime] NULL
)
GO

CREATE TABLE [dbo].[Clienti] (
    [ClientID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Denumire] [nvarchar](150) NULL,
    [NrRegCom] [varchar](50) NULL,
    [CIF_CNP] [varchar](20) NULL,
    [Sediul] [nvarchar](max) NULL,
    [Judetul] [nvarchar](50) NULL,
    [Contul] [varchar](50) NULL,
    [Banca] [nvarchar](150) NULL,
    [PersoanaDeContact] [nvarchar](150) NULL,
    [Telefon] [varchar](50) NULL,
    [Fax] [varchar](50) NULL,
    [Email] [nvarchar](150) NULL,
    [Observatii] [nvarchar](max) NULL,
    [ModificatDe] [nvarchar](150) NULL,
    [DataOraModificare] [smalldatetime] NULL
)
GO

CREATE TABLE [dbo].[Furnizori] (
    [FurnizorID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Denumire] [nvarchar](250) NULL,
    [Cod] [varchar](50) NULL,
    [NrORC] [nvarchar](50) NULL,
    [CIF_CUI] [nvarchar](50) NULL,
    [Adresa] [nvarchar](max) NULL,
    [Telefon] [nvarchar](50) NULL,
    [Fax] [nvarchar](50) NULL,
    [Email] [nvarchar](150) NULL,
    [PersContact] [nvarchar](150) NULL,
    [ProduseServicii] [nvarchar](max) NULL,
    [Observatii] [nvarchar](max) NULL,
    [ModificatDe] [nvarchar](150) NULL,
    [DataOraModificare] [smalldatetime] NULL
)
GO

CREATE TABLE [dbo].[Contacte] (
    [ContactID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [NumePrenume] [nvarchar](150) NULL,
    [Functia] [nvarchar](100) NULL,
    [Firma] [nvarchar](150) NULL,
    [Telefon_Firma] [nvarchar](50) NULL,
    [Telefon_Acasa] [nvarchar](50) NULL,
    [Telefon_Mobil] [nvarchar](50) NULL,
    [Fax] [nvarchar](50) NULL,
    [Email] [nvarchar](150) NULL,
    [Adresa] [nvarchar](max) NULL,
    [Poza] [image] NULL,
    [Observatii] [nvarchar](max) NULL,
    [ModificatDe] [nvarchar](150) NULL,
    [DataOraModificare] [smalldatetime] NULL
)
GO

CREATE TABLE [dbo].[Delegati] (
    [DelegatID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Numele] [nvarchar](150) NULL,
    [SeriaBI_CI] [varchar](50) NULL,
    [NumarBI_CI] [varchar](50) NULL,
    [Eliberat] [nvarchar](150) NULL,
    [MijlocDeTransport] [nvarchar](100) NULL,
    [NumarMijlocDeTransport] [varchar](50) NULL,
    [ModificatDe] [varchar](150) NULL,
    [DataOraModificare] [smalldatetime] NULL
)
GO

CREATE TABLE [dbo].[Angajati] (
    [AngajatID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [NumePrenume] [nvarchar](200) NULL,
    [Functia] [nvarchar](150) NULL,
    [NrMarca] [varchar](50) NULL,
    [CIBI_Seria] [varchar](50) NULL,
    [CIBI_Numarul] [varchar](50) NULL,
    [CNP] [varchar](50) NULL,
    [Adresa] [nvarchar](250) NULL,
    [TelefonFix] [varchar](50) NULL,
    [TelefonMobil] [varchar](50) NULL,
    [Email] [nvarchar](100) NULL,
    [PC_Check] [bit] NULL,
    [PC_Seria] [varchar](50) NULL,
    [PC_Categoria] [varchar](50) NULL,
    [PC_DataElib] [smalldatetime] NULL,
    [Poza] [image] NULL,
    [Mentiuni] [nvarchar](max) NULL,
    [ImagineCI] [image] NULL,
    [ImaginePC] [image] NULL,
    [ModificatDe] [varchar](150) NULL,
    [DataOraModificare] [smalldatetime] NULL
)
GO

CREATE TABLE [dbo].[ListaAngajati] (
    [ListaAngajatiID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [NumePrenume] [nvarchar](200) NULL,
    [Status] [nvarchar](50) NULL
)
GO

CREATE TABLE [dbo].[ProduseServicii] (
    [ProduseID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Denumire] [nvarchar](max) NULL,
    [Cod] [nvarchar](50) NULL,
    [UnitateMasura] [nvarchar](50) NULL,
    [PretUnitar] [decimal](18, 2) NULL,
    [Observatii] [nvarchar](max) NULL,
    [ModificatDe] [varchar](150) NULL,
    [DataOraModificare] [smalldatetime] NULL
)
GO

CREATE TABLE [dbo].[Gestiuni] (
    [GestiuneID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Denumire] [nvarchar](150) NULL
)
GO

CREATE TABLE [dbo].[ContracteBeneficiari] (
    [ContractID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Numar] [varchar](50) NULL,
    [Data] [smalldatetime] NULL,
    [Beneficiar] [nvarchar](150) NULL,
    [TermenDePlata] [int] NULL,
    [Descriere] [nvarchar](max) NULL,
    [DataExpirarii] [smalldatetime] NULL,
    [NotificareInAvans] [int] NULL,
    [NumeScan] [nvarchar](150) NULL,
    [Scan] [image] NULL,
    [Locatie] [nvarchar](100) NULL,
    [ContractInDerulare] [bit] NULL,
    [ContractDerulat] [bit] NULL,
    [Observatii] [nvarchar](max) NULL,
    [ModificatDe] [nvarchar](150) NULL,
    [DataOraModificare] [smalldatetime] NULL
)
GO

CREATE TABLE [dbo].[ContracteFurnizori] (
    [ContractID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Numar] [varchar](50) NULL,
    [Data] [smalldatetime] NULL,
    [Furnizor] [nvarchar](150) NULL,
    [TermenDePlata] [int] NULL,
    [Descriere] [nvarchar](max) NULL,
    [DataExpirarii] [smalldatetime] NULL,
    [NotificareInAvans] [int] NULL,
    [NumeScan] [nvarchar](150) NULL,
    [Scan] [image] NULL,
    [Locatie] [nvarchar](100) NULL,
    [ContractInDerulare] [bit] NULL,
    [ContractDerulat] [bit] NULL,
    [Observatii] [nvarchar](max) NULL,
    [ModificatDe] [nvarchar](150) NULL,
    [DataOraModificare] [smalldatetime] NULL
)
GO

CREATE TABLE [dbo].[Facturi] (
    [FacturaID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Serie] [nvarchar](50) NULL,
    [Numar] [int] NULL,
    [Data] [smalldatetime] NULL,
    [Chk_DataScadenta] [bit] NULL,
    [DataScadenta] [smalldatetime] NULL,
    [Cumparator] [nvarchar](150) NULL,
    [NrRegCom] [varchar](50) NULL,
    [CIF_CNP] [varchar](20) NULL,
    [Sediul] [nvarchar](250) NULL,
    [Judetul] [nvarchar](50) NULL,
    [Contul] [varchar](50) NULL,
    [Banca] [nvarchar](150) NULL,
    [NumeDelegat] [nvarchar](100) NULL,
    [SeriaBI_CI] [varchar](20) NULL,
    [NumarBI_CI] [varchar](20) NULL,
    [EliberatDe] [nvarchar](150) NULL,
    [MijlocDeTranport] [nvarchar](50) NULL,
    [NrMijlocDeTransport] [varchar](50) NULL,
    [DataOraExpeditie] [smalldatetime] NULL,
    [ValoareFaraTVA] [decimal](18, 2) NULL,
    [ValoareTVA] [decimal](18, 2) NULL,
    [Total] [decimal](18, 2) NULL,
    [Mentiuni] [nvarchar](max) NULL,
    [Chk_Chitanta] [bit] NULL,
    [Numar_Chitanta] [int] NULL,
    [Serie_Chitanta] [nvarchar](50) NULL,
    [Data_Chitanta] [smalldatetime] NULL,
    [Moneda] [varchar](20) NULL,
    [EchivalentaLEI] [decimal](18, 4) NULL,
    [IntocmitDeNumele] [nvarchar](150) NULL,
    [IntocmitDeTipAct] [varchar](20) NULL,
    [IntocmitDeActSeria] [varchar](20) NULL,
    [IntocmitDeActNumar] [varchar](20) NULL,
    [IntocmitDeCNP] [varchar](13) NULL,
    [Status] [int] NULL,
    [ModificatDe] [varchar](150) NULL,
    [DataOraModificare] [smalldatetime] NULL
)
GO

CREATE TABLE [dbo].[ProduseServiciiFactura] (
    [ProdusFacturaID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [FacturaID] [int] NULL,
    [Denumire] [nvarchar](250) NULL,
    [UM] [nvarchar](50) NULL,
    [Cantitate] [decimal](18, 3) NULL,
    [PretUnitarFaraTVA] [decimal](18, 2) NULL,
    [Valoare] [decimal](18, 2) NULL,
    [CotaTVA] [nvarchar](50) NULL,
    [ValoareTVA] [decimal](18, 2) NULL
)
GO

CREATE TABLE [dbo].[SituatieFacturi] (
    [FacturaID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Serie] [nvarchar](50) NULL,
    [Numar] [int] NULL,
    [Data] [smalldatetime] NULL,
    [DataScadenta] [smalldatetime] NULL,
    [Cumparator] [nvarchar](150) NULL,
    [NrRegCom] [varchar](50) NULL,
    [CIF_CNP] [varchar](20) NULL,
    [Valoare] [decimal](18, 2) NULL,
    [Achitat] [decimal](18, 2) NULL,
    [Rest] [decimal](18, 2) NULL,
    [Status] [int] NULL
)
GO

CREATE TABLE [dbo].[Incasari] (
    [IncasareID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [FacturaID] [int] NOT NULL,
    [TipIncasare] [nvarchar](150) NULL,
    [Numar] [varchar](50) NULL,
    [Serie] [nvarchar](50) NULL,
    [Data] [smalldatetime] NULL,
    [Valoare] [decimal](18, 2) NULL,
    [Moneda] [varchar](20) NULL,
    [EchivalentaLei] [decimal](18, 4) NULL,
    [Total] [decimal](18, 2) NULL,
    [Observatii] [nvarchar](max) NULL
)
GO

CREATE TABLE [dbo].[Chitante] (
    [ChitantaID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Serie] [nvarchar](50) NULL,
    [Numar] [int] NULL,
    [Data] [smalldatetime] NULL,
    [Cumparator] [nvarchar](150) NULL,
    [NrRegCom] [varchar](50) NULL,
    [CIF_CNP] [varchar](20) NULL,
    [Sediul] [nvarchar](250) NULL,
    [Judetul] [nvarchar](50) NULL,
    [Suma] [decimal](18, 2) NULL,
    [Moneda] [varchar](20) NULL,
    [EchivalentaLEI] [decimal](18, 4) NULL,
    [Reprezentand] [nvarchar](max) NULL,
    [Status] [int] NULL,
    [ModificatDe] [nvarchar](150) NULL,
    [DataOraModificare] [smalldatetime] NULL
)
GO

CREATE TABLE [dbo].[Casa] (
    [CasaID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [TipAct] [nvarchar](50) NULL,
    [NrAct] [varchar](50) NULL,
    [Data] [smalldatetime] NULL,
    [Explicatii] [nvarchar](max) NULL,
    [Incasari] [decimal](18, 2) NULL,
    [Plati] [decimal](18, 2) NULL
)
GO

CREATE TABLE [dbo].[Monetare] (
    [MonetarID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Status] [int] NULL,
    [Serie] [nvarchar](50) NULL,
    [Numar] [int] NULL,
    [Data] [smalldatetime] NULL,
    [Magazin] [nvarchar](250) NULL,
    [Casa] [nvarchar](250) NULL,
    [Buc500LEI] [int] NULL,
    [Total500LEI] [int] NULL,
    [Buc200LEI] [int] NULL,
    [Total200LEI] [int] NULL,
    [Buc100LEI] [int] NULL,
    [Total100LEI] [int] NULL,
    [Buc50LEI] [int] NULL,
    [Total50LEI] [int] NULL,
    [Buc10LEI] [int] NULL,
    [Total10LEI] [int] NULL,
    [Buc5LEI] [int] NULL,
    [Total5LEI] [int] NULL,
    [Buc1LEU] [int] NULL,
    [Total1LEU] [int] NULL,
    [Buc50Bani] [int] NULL,
    [Total50Bani] [decimal](18, 2) NULL,
    [Buc10Bani] [int] NULL,
    [Total10Bani] [decimal](18, 2) NULL,
    [Buc5Bani] [int] NULL,
    [Total5Bani] [decimal](18, 2) NULL,
    [Buc1Ban] [int] NULL,
    [Total1Ban] [decimal](18, 2) NULL,
    [Total] [decimal](18, 2) NULL
)
GO

CREATE TABLE [dbo].[Proforme] (
    [ProformaID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Numar] [int] NULL,
    [Data] [smalldatetime] NULL,
    [Chk_DataScadenta] [bit] NULL,
    [DataScadenta] [smalldatetime] NULL,
    [Cumparator] [nvarchar](150) NULL,
    [NrRegCom] [nvarchar](50) NULL,
    [CIF_CNP] [nvarchar](20) NULL,
    [Sediul] [nvarchar](250) NULL,
    [Judetul] [nvarchar](50) NULL,
    [Contul] [nvarchar](50) NULL,
    [Banca] [nvarchar](150) NULL,
    [NumeDelegat] [nvarchar](150) NULL,
    [SeriaBI_CI] [nvarchar](20) NULL,
    [NumarBI_CI] [nvarchar](20) NULL,
    [Eliberat] [nvarchar](150) NULL,
    [MijlocDeTranport] [nvarchar](50) NULL,
    [NrMijlocDeTransport] [nvarchar](50) NULL,
    [DataOraExpeditie] [smalldatetime] NULL,
    [ValoareFaraTVA] [decimal](18, 2) NULL,
    [ValoareTVA] [decimal](18, 2) NULL,
    [Total] [decimal](18, 2) NULL,
    [Mentiuni] [nvarchar](max) NULL,
    [Moneda] [nvarchar](50) NULL,
    [EchivalentaLei] [decimal](18, 4) NULL,
    [IntocmitDeNumele] [nvarchar](150) NULL,
    [IntocmitDeTipAct] [nvarchar](10) NULL,
    [IntocmitDeActSeria] [nvarchar](20) NULL,
    [IntocmitDeActNumar] [nvarchar](50) NULL,
    [IntocmitDeCNP] [nvarchar](13) NULL,
    [ModificatDe] [nvarchar](150) NULL,
    [DataOraModificare] [smalldatetime] NULL
)
GO

CREATE TABLE [dbo].[ProduseServiciiProforma] (
    [ProdusProformaID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ProformaID] [int] NULL,
    [Denumire] [nvarchar](250) NULL,
    [UM] [nvarchar](50) NULL,
    [Cantitate] [decimal](18, 3) NULL,
    [PretUnitarFaraTVA] [decimal](18, 2) NULL,
    [Valoare] [decimal](18, 2) NULL,
    [CotaTVA] [nvarchar](50) NULL,
    [ValoareTVA] [decimal](18, 2) NULL
)
GO

CREATE TABLE [dbo].[Avize] (
    [AvizID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Serie] [nvarchar](50) NULL,
    [Numar] [int] NULL,
    [Data] [smalldatetime] NULL,
    [Cumparator] [nvarchar](150) NULL,
    [NrRegCom] [nvarchar](50) NULL,
    [CIF_CNP] [nvarchar](50) NULL,
    [Sediul] [nvarchar](max) NULL,
    [Judetul] [nvarchar](50) NULL,
    [Contul] [nvarchar](50) NULL,
    [Banca] [nvarchar](150) NULL,
    [NumeDelegat] [nvarchar](100) NULL,
    [SeriaBI_CI] [nvarchar](20) NULL,
    [NumarBI_CI] [nvarchar](20) NULL,
    [EliberatDe] [nvarchar](150) NULL,
    [MijlocDeTranport] [nvarchar](50) NULL,
    [NrMijlocDeTransport] [nvarchar](50) NULL,
    [DataOraExpeditie] [smalldatetime] NULL,
    [Total] [decimal](18, 2) NULL,
    [Mentiuni] [nvarchar](max) NULL,
    [IntocmitDeNumele] [nvarchar](150) NULL,
    [IntocmitDeTipAct] [nvarchar](20) NULL,
    [IntocmitDeActSeria] [nvarchar](20) NULL,
    [IntocmitDeActNumar] [nvarchar](20) NULL,
    [IntocmitDeCNP] [nvarchar](13) NULL,
    [Status] [int] NULL,
    [ModificatDe] [nvarchar](150) NULL,
    [DataOraModificare] [smalldatetime] NULL
)
GO

CREATE TABLE [dbo].[ProduseServiciiAviz] (
    [ProdusAvizID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AvizID] [int] NULL,
    [Denumire] [nvarchar](250) NULL,
    [UM] [nvarchar](50) NULL,
    [Cantitate] [decimal](18, 3) NULL,
    [PretUnitarFaraTVA] [decimal](18, 2) NULL,
    [Valoare] [decimal](18, 2) NULL
)
GO

CREATE TABLE [dbo].[Invoices] (
    [InvoiceID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Status] [int] NULL,
    [Number] [int] NULL,
    [Date] [smalldatetime] NULL,
    [Currency] [nvarchar](50) NULL,
    [BillingName] [nvarchar](150) NULL,
    [BillingVAT] [varchar](20) NULL,
    [BillingAddress] [nvarchar](max) NULL,
    [BillingCity] [nvarchar](100) NULL,
    [BillingState] [nvarchar](100) NULL,
    [BillingZip] [varchar](50) NULL,
    [BillingPhone] [nvarchar](100) NULL,
    [ShippingName] [nvarchar](150) NULL,
    [ShippingVAT] [varchar](20) NULL,
    [ShippingAddress] [nvarchar](max) NULL,
    [ShippingCity] [nvarchar](100) NULL,
    [ShippingState] [nvarchar](100) NULL,
    [ShippingZip] [varchar](50) NULL,
    [ShippingPhone] [nvarchar](100) NULL,
    [SoldBy] [nvarchar](150) NULL,
    [OrderNo] [varchar](50) NULL,
    [DateShipped] [smalldatetime] NULL,
    [FOB] [varchar](50) NULL,
    [ShippedVia] [nvarchar](250) NULL,
    [Terms] [nvarchar](250) NULL,
    [Subtotal] [decimal](18, 2) NULL,
    [TaxRate] [decimal](18, 2) NULL,
    [SalesTax] [decimal](18, 2) NULL,
    [ShippingAndHandling] [decimal](18, 2) NULL,
    [Total] [decimal](18, 2) NULL,
    [Comments] [nvarchar](max) NULL,
    [ModificatDe] [nvarchar](150) NULL,
    [DataOraModificare] [smalldatetime] NULL
)
GO

CREATE TABLE [dbo].[ProduseServiciiInvoice] (
    [ProdusInvoiceID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [InvoiceID] [int] NULL,
    [Quantity] [decimal](18, 3) NULL,
    [Description] [nvarchar](250) NULL,
    [UnitPrice] [decimal](18, 2) NULL,
    [Total] [decimal](18, 2) NULL
)
GO

CREATE TABLE [dbo].[ComenziClient] (
    [ComandaClientID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Status] [nvarchar](50) NULL,
    [Numar] [int] NULL,
    [Data] [smalldatetime] NULL,
    [TermenDeLivrare_Chk] [bit] NULL,
    [TermenDeLivrare] [smalldatetime] NULL,
    [Cumparator] [nvarchar](150) NULL,
    [NrRegCom] [varchar](50) NULL,
    [CIF_CNP] [varchar](20) NULL,
    [Sediul] [nvarchar](250) NULL,
    [Judetul] [nvarchar](50) NULL,
    [Contul] [varchar](50) NULL,
    [Banca] [nvarchar](150) NULL,
    [Total] [decimal](18, 2) NULL,
    [Mentiuni] [nvarchar](max) NULL,
    [ModificatDe] [nvarchar](150) NULL,
    [DataOraModificare] [smalldatetime] NULL
)
GO

CREATE TABLE [dbo].[ProduseCC] (
    [ProdusCC_ID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ComandaClientID] [int] NULL,
    [Cod] [nvarchar](50) NULL,
    [Denumire] [nvarchar](250) NULL,
    [UM] [nvarchar](50) NULL,
    [Cantitate] [decimal](18, 3) NULL,
    [PretUnitar] [decimal](18, 2) NULL,
    [Valoare] [decimal](18, 2) NULL
)
GO

CREATE TABLE [dbo].[FacturiFurnizori] (
    [FacturaID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Serie] [nvarchar](50) NULL,
    [Numar] [int] NULL,
    [Data] [smalldatetime] NULL,
    [Chk_DataScadenta] [bit] NULL,
    [DataScadenta] [smalldatetime] NULL,
    [Furnizor] [nvarchar](250) NULL,
    [NrORC] [nvarchar](50) NULL,
    [CIF_CUI] [nvarchar](50) NULL,
    [Adresa] [nvarchar](max) NULL,
    [ValoareFaraTVA] [decimal](18, 2) NULL,
    [ValoareTVA] [decimal](18, 2) NULL,
    [Total] [decimal](18, 2) NULL,
    [Moneda] [nvarchar](20) NULL,
    [EchivalentaLEI] [decimal](18, 4) NULL,
    [Valoare] [decimal](18, 2) NULL,
    [Achitat] [decimal](18, 2) NULL,
    [Rest] [decimal](18, 2) NULL,
    [Observatii] [nvarchar](max) NULL,
    [Status] [int] NULL,
    [ModificatDe] [nvarchar](150) NULL,
    [DataOraModificare] [smalldatetime] NULL
)
GO

CREATE TABLE [dbo].[Plati] (
    [PlataID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [FacturaID] [int] NULL,
    [ModalitateDePlata] [nvarchar](50) NULL,
    [Data] [smalldatetime] NULL,
    [Numar] [varchar](50) NULL,
    [Serie] [nvarchar](50) NULL,
    [Reprezentand] [nvarchar](max) NULL,
    [Valoare] [decimal](18, 2) NULL,
    [Moneda] [varchar](20) NULL,
    [EchivalentaLei] [decimal](18, 4) NULL,
    [Total] [decimal](18, 2) NULL,
    [Observatii] [nvarchar](max) NULL
)
GO

CREATE TABLE [dbo].[ProduseCDA] (
    [ProdusCDA_ID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ComandaID] [int] NULL,
    [Cod] [nvarchar](50) NULL,
    [Denumire] [nvarchar](250) NULL,
    [UM] [nvarchar](50) NULL,
    [Cantitate] [decimal](18, 3) NULL,
    [PretUnitar] [decimal](18, 2) NULL,
    [Valoare] [decimal](18, 2) NULL,
    [TermenDeLivrare] [nvarchar](10) NULL
)
GO

CREATE TABLE [dbo].[ProduseBCC] (
    [ProdusBCC_ID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [BCC_ID] [int] NULL,
    [DenumireProdus] [nvarchar](250) NULL,
    [CodProdus] [nvarchar](50) NULL,
    [UM] [nvarchar](50) NULL,
    [CantitateaNecesara] [decimal](18, 3) NULL,
    [CantitateaEliberata] [decimal](18, 3) NULL,
    [PretUnitar] [decimal](18, 2) NULL,
    [Valoare] [decimal](18, 2) NULL
)
GO

CREATE TABLE [dbo].[ProduseNIR] (
    [ProdusNIR_ID] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [NIR_ID] [int] NULL,
    [Denumire] [nvarchar](250) NULL,
    [UM] [nvarchar](50) NULL,
    [CantitateConformDoc] [decimal](18, 3) NULL,
    [CantitateReceptionata] [decimal](18, 3) NULL,
    [PretUnitarAchizitie] [decimal](18, 2) NULL,
    [CotaTVAAchizitie] [nvarchar](50) NULL,
    [ValoareTVAAchizitie] [decimal](18, 2) NULL,
    [PretUnitarCuTVAAchizitie] [decimal](18, 2) NULL,
    [ValoareFaraTVAAchizitie] [decimal](18, 2) NULL,
    [ValoareCuTVAAchizitie] [decimal](18, 2) NULL,
    [AdaosProcentual] [decimal](18, 2) NULL,
    [AdaosValoric] [decimal](18, 2) NULL,
    [PretUnitarVanzare] [decimal](18, 2) NULL,
    [MonedaVanzare] [nvarchar](10) NULL,
    [CotaTVAVanzare] [nvarchar](50) NULL,
    [ValoareTVAVanzare] [decimal](18, 2) NULL,
    [PretUnitarCuTVAVanzare] [decimal](18, 2) NULL,
    [ValoareFaraTVAVanzare] [decimal](18, 2) NULL,
    [ValoareCuTVAVanzare] [decimal](18, 2) NULL
)
GO
