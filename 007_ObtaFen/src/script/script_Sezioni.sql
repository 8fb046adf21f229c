-- Table Sezioni of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [Sezioni] (
    [IdSezAlnerel] int NOT NULL PRIMARY KEY,
    [RagSoc] nvarchar(200) NULL,
    [Indirizzo] nvarchar(200) NULL,
    [Cap] varchar(10) NULL,
    [IdComune] int NULL,
    [IdProvincia] int NULL,
    [IdRegione] int NULL,
    [Piva] varchar(20) NULL,
    [Telefono] varchar(50) NULL,
    [Telefono2] varchar(50) NULL,
    [Fax] varchar(50) NULL,
    [Email] nvarchar(200) NULL,
    [Sito] nvarchar(200) NULL,
    [ContEsport] int NULL
);
