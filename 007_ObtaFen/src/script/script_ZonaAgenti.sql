-- Table ZonaAgenti of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [ZonaAgenti] (
    [CodMeccanografico] varchar(20) NULL,
    [IdSubAgente] int NULL,
    [CodEditore] int NULL,
    [NumTessera] int NULL
);
