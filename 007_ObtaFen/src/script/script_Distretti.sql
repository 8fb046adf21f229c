-- Table Distretti of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [Distretti] (
    [CodScuola] varchar(20) NULL,
    [Denominazione] nvarchar(200) NULL,
    [CodDistretto] varchar(20) NULL,
    [IDProvincia] int NULL,
    [IDRegione] int NULL
);
