-- Table SocioDistretti of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [SocioDistretti] (
    [IdSocio] int NULL,
    [Utente] varchar(50) NULL,
    [CodDistretto] varchar(20) NULL,
    [CodEd] int NULL
);
