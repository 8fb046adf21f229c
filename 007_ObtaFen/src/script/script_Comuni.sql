-- Table Comuni of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [Comuni] (
    [IDComune] int NOT NULL PRIMARY KEY,
    [IDProvincia] int NULL,
    [Comune] nvarchar(100) NULL,
    [CodiceComuneDiNascita] varchar(10) NULL,
    [CAP] varchar(10) NULL
);
