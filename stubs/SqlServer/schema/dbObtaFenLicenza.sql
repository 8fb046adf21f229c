-- Stand-in data for the licence/CMS database dbObtaFenLicenza on the local server (the same
-- tables that 015 SqlScript/SQL_Script_CMS1.txt and 007 script/dbLicenze create). No rows:
-- the licence checks stay in force.

CREATE TABLE [AgenziaLicenzataria] (
    [AnnoSociale] int NOT NULL PRIMARY KEY,
    [RagSoc] nvarchar(200) NULL,
    [RagSoc1] nvarchar(200) NULL,
    [Indirizzo] nvarchar(200) NULL,
    [Cap] varchar(10) NULL,
    [Citta] nvarchar(100) NULL,
    [Provincia] varchar(5) NULL,
    [Part_iva] varchar(20) NULL,
    [CodFiscale] varchar(20) NULL,
    [TelUff1] varchar(50) NULL,
    [TelUff2] varchar(50) NULL,
    [TelFax] varchar(50) NULL,
    [Email] nvarchar(200) NULL,
    [Sito] nvarchar(200) NULL,
    [NumUtente] int NULL,
    [Pacchetto] varchar(20) NULL,
    [ContImport] int NULL,
    [ContImportTrend] int NULL,
    [Idagenzia] int NULL,
    [GestioneAgenti] int NULL,
    [CodiceKey] varchar(100) NULL,
    [AccessiNoConnesso] int NULL,
    [EmailPec] nvarchar(200) NULL,
    [CodiceSdi] varchar(20) NULL,
    [CodiceComunicato] varchar(100) NULL,
    [AliquotaEna] float NULL,
    [MinimaleMono] float NULL,
    [MinimalePluri] float NULL,
    [MassimaleMono] float NULL,
    [MassimalePluri] float NULL,
    [TipoAccesso] varchar(20) NULL
);

CREATE TABLE [EditoriDistribuiti] (
    [AnnoSociale] varchar(10) NULL,
    [IdAgenzia] int NULL,
    [CodEd] int NULL,
    [EDITORE] nvarchar(200) NULL,
    [IdProvincia] int NULL,
    [Provincia] varchar(5) NULL,
    [TipoScuolaEE] varchar(1) NULL,
    [TipoScuolaMM] varchar(1) NULL,
    [TipoScuolaSU] varchar(1) NULL
);

CREATE TABLE [temp] (
    [AnnoSociale] varchar(10) NULL,
    [IdAgenzia] int NULL,
    [CodEd] int NULL,
    [EDITORE] nvarchar(200) NULL,
    [IdProvincia] int NULL,
    [Provincia] varchar(5) NULL,
    [TipoScuolaEE] varchar(1) NULL,
    [TipoScuolaMM] varchar(1) NULL,
    [TipoScuolaSU] varchar(1) NULL
);

CREATE TABLE [AgenziaDistretti] (
    [AnnoSociale] varchar(10) NOT NULL PRIMARY KEY,
    [Dist001] varchar(20) NULL,
    [Dist002] varchar(20) NULL,
    [Dist003] varchar(20) NULL,
    [Dist004] varchar(20) NULL,
    [Dist005] varchar(20) NULL,
    [Dist006] varchar(20) NULL,
    [Dist007] varchar(20) NULL,
    [Dist008] varchar(20) NULL,
    [Dist009] varchar(20) NULL,
    [Dist010] varchar(20) NULL,
    [Dist011] varchar(20) NULL,
    [Dist012] varchar(20) NULL,
    [Dist013] varchar(20) NULL,
    [Dist014] varchar(20) NULL,
    [Dist015] varchar(20) NULL,
    [Dist016] varchar(20) NULL,
    [Dist017] varchar(20) NULL,
    [Dist018] varchar(20) NULL,
    [Dist019] varchar(20) NULL,
    [Dist020] varchar(20) NULL
);
