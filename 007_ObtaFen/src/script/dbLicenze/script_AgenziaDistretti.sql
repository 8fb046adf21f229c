-- Table AgenziaDistretti of dbObtaFenLicenza, run by XfrmCreaDb on the master connection. No rows.
USE [dbObtaFenLicenza];
CREATE TABLE [AgenziaDistretti] (
    [AnnoSociale] varchar(10) NOT NULL PRIMARY KEY,
    [Dist001] varchar(20) NULL,
    [Dist002] varchar(20) NULL,
    [Dist003] varchar(20) NULL,
    [Dist004] varchar(20) NULL,
    [Dist005] varchar(20) NULL,
    [Dist006] varchar(20) NULL,
    [Dist007] varchar(20) NULL,
    [Dist008] varchar(20) NULL,
    [Dist009] varchar(20) NULL,
    [Dist010] varchar(20) NULL,
    [Dist011] varchar(20) NULL,
    [Dist012] varchar(20) NULL,
    [Dist013] varchar(20) NULL,
    [Dist014] varchar(20) NULL,
    [Dist015] varchar(20) NULL,
    [Dist016] varchar(20) NULL,
    [Dist017] varchar(20) NULL,
    [Dist018] varchar(20) NULL,
    [Dist019] varchar(20) NULL,
    [Dist020] varchar(20) NULL
);
