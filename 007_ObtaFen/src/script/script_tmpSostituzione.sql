-- Table tmpSostituzione of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [tmpSostituzione] (
    [CodScuola] varchar(20) NULL,
    [NewIsbn] int NULL,
    [TotLibriPrima] int NULL,
    [TotLibriDopo] int NULL
);
