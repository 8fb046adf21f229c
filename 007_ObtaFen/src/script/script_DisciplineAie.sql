-- Table DisciplineAie of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [DisciplineAie] (
    [Descrizione] nvarchar(200) NULL
);
