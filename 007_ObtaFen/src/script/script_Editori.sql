-- Table Editori of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [Editori] (
    [CODED] int NOT NULL PRIMARY KEY,
    [CODAGG] int NULL,
    [SIGLA] varchar(20) NULL,
    [EDITORE] nvarchar(200) NULL,
    [EDITOREAIE] nvarchar(200) NULL,
    [INDI] nvarchar(200) NULL,
    [CAP] varchar(10) NULL,
    [COMUNE] nvarchar(100) NULL,
    [PRO] varchar(5) NULL,
    [GESTITO] varchar(10) NULL,
    [CODEDALT] int NULL,
    [DISTRIB] varchar(10) NULL,
    [RAGGEDI] int NULL,
    [TEL] varchar(50) NULL,
    [TEL2] varchar(50) NULL,
    [FAX] varchar(50) NULL,
    [INTERNET] nvarchar(200) NULL,
    [EMAIL] nvarchar(200) NULL
);
