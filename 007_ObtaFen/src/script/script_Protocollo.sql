-- Table Protocollo of dbObtaFen_%Anno%, run by XfrmCreaDb.
CREATE TABLE [Protocollo] (
    [NumProtocollo] int NULL,
    [DataProtocollo] varchar(30) NULL,
    [CodScuola] varchar(20) NULL,
    [Esportato] bit NULL,
    [DataEsportazione] datetime NULL,
    [Stampato] bit NULL
);
