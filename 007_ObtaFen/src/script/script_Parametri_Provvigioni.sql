-- Table Parametri_Provvigioni of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [Parametri_Provvigioni] (
    [IdAgente] int NULL,
    [TipoFiltro] nvarchar(1) NULL,
    [Prog] int NULL,
    [Scelta] nvarchar(100) NULL,
    [Classe] nvarchar(1) NULL,
    [Azione] int NULL,
    [Abbattimento] decimal(6,2) NULL,
    [Possesso] bit NULL,
    [ProvvigioneEE] decimal(6,2) NULL,
    [ProvvigioneMM] decimal(6,2) NULL,
    [ProvvigioneSU] decimal(6,2) NULL,
    [Defiscalizzazione] smallint NULL,
    [Trattenuta] smallint NULL,
    [TipoTrattenuta] smallint NULL,
    [Note] varchar(50) NULL
);
