-- Table Cariche of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [Cariche] (
    [IdCarica] int NOT NULL PRIMARY KEY,
    [DesCarica] nvarchar(100) NULL,
    [Ordine] int NULL,
    [DescCarica] nvarchar(100) NULL
);
