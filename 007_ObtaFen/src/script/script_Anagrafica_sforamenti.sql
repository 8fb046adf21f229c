-- Table Anagrafica_sforamenti of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [Anagrafica_sforamenti] (
    [CauSfo] varchar(20) NULL,
    [Descrizione] nvarchar(200) NULL
);
