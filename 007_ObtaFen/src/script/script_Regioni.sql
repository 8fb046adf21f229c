-- Table Regioni of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [Regioni] (
    [IDRegione] int NOT NULL PRIMARY KEY,
    [Regione] nvarchar(100) NULL
);
