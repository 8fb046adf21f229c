-- Table TipiScuola of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [TipiScuola] (
    [CodTipoSc] varchar(10) NOT NULL PRIMARY KEY,
    [DescTipoScuola] nvarchar(100) NULL,
    [ElencoTipiScuola] varchar(100) NULL,
    [OrdTipiScu] varchar(10) NULL
);
