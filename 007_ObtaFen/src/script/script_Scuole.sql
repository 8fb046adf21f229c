-- Table Scuole of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [Scuole] (
    [CodScuola] varchar(20) NOT NULL PRIMARY KEY,
    [ExCodice] varchar(20) NULL,
    [NomeScuola] nvarchar(200) NULL,
    [Indirizzo] nvarchar(200) NULL,
    [Frazione] nvarchar(100) NULL,
    [Cap] varchar(10) NULL,
    [IdComune] int NULL,
    [IdProvincia] int NULL,
    [IdRegione] int NULL,
    [Telefono] varchar(50) NULL,
    [Telefono2] varchar(50) NULL,
    [Fax] varchar(50) NULL,
    [Email] nvarchar(200) NULL,
    [Sito] nvarchar(200) NULL,
    [SeVar] varchar(10) NULL,
    [DataVariazione] datetime NULL,
    [CodSede] varchar(20) NULL,
    [TipoIstituto] varchar(10) NULL,
    [JsonDettaglio] nvarchar(max) NULL,
    [Distretto] varchar(20) NULL
);
