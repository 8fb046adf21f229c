-- Table Versione of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [Versione] (
    [VersionePrg] varchar(20) NULL
);
