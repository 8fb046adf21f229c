-- Archive version row read by frmInizio.Adegua_Archivi: the tables above are already in the
-- shape its updates up to 1530 produce.
INSERT INTO [Versione] ([VersionePrg]) VALUES ('1530');
