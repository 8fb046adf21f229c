-- Table Province of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [Province] (
    [IDProvincia] int NOT NULL PRIMARY KEY,
    [IDRegione] int NULL,
    [Provincia] varchar(5) NULL,
    [NomeProvincia] nvarchar(100) NULL,
    [CapoluogoProvincia] bit NULL
);
