-- Table CombinazioniTipoSprSpe of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [CombinazioniTipoSprSpe] (
    [CodTipoSc] varchar(10) NULL,
    [CodSpr] varchar(20) NULL,
    [CodSpe] varchar(20) NULL,
    [Descrizione] nvarchar(200) NULL
);
