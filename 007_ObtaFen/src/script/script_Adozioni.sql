-- Table Adozioni of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [Adozioni] (
    [IdAdozioni] int NOT NULL PRIMARY KEY,
    [CodTipoScuola] varchar(10) NULL,
    [CodScuola] varchar(20) NULL,
    [Classe] varchar(10) NULL,
    [Sezione] varchar(20) NULL,
    [CodSperimentazione] varchar(20) NULL,
    [CodSpecializzazione] varchar(20) NULL,
    [Combinazione] nvarchar(200) NULL,
    [CodISBN] varchar(20) NULL,
    [CodMateria] int NULL,
    [CodEditore] int NULL,
    [NuovaAdozione] varchar(10) NULL,
    [Consigliato] varchar(10) NULL,
    [DaAcquistare] varchar(10) NULL,
    [Disciplina] nvarchar(200) NULL,
    [CodProdotto] int NULL,
    [AnnoAdo] int NULL,
    [Tipologia] varchar(20) NULL,
    [CodTet] varchar(20) NULL,
    [PossessoAgenti] varchar(10) NULL
);
