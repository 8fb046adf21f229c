-- Table Materie of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [Materie] (
    [ANN] varchar(10) NULL,
    [COD] int NULL,
    [CODAGG] int NULL,
    [SIGLA] varchar(20) NULL,
    [PRIORITA] varchar(10) NULL,
    [CODMATERIA] varchar(20) NULL,
    [DESCRI] nvarchar(200) NULL
);
