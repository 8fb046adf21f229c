-- Table SocioAgenzie of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [SocioAgenzie] (
    [IdSocio] int NULL,
    [IdAgenzia] int NULL,
    [IdQualifica] int NULL
);
