-- Table temp of dbObtaFenLicenza, run by XfrmCreaDb on the master connection. No rows.
USE [dbObtaFenLicenza];
CREATE TABLE [temp] (
    [AnnoSociale] varchar(10) NULL,
    [IdAgenzia] int NULL,
    [CodEd] int NULL,
    [EDITORE] nvarchar(200) NULL,
    [IdProvincia] int NULL,
    [Provincia] varchar(5) NULL,
    [TipoScuolaEE] varchar(1) NULL,
    [TipoScuolaMM] varchar(1) NULL,
    [TipoScuolaSU] varchar(1) NULL
);
