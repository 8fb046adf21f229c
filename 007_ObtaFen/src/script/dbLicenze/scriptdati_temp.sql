-- Data of dbObtaFenLicenza, run by XfrmCreaDb after its tables: the work table temp starts empty.
USE [dbObtaFenLicenza];
DELETE FROM [temp];
