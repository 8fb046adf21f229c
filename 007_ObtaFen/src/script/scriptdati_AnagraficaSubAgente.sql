-- The administrator of a new archive (Id 1, which the program keeps apart from the sub-agents), so
-- that the archive can be entered: login admin, password admin, to be changed from XfrmSubAgenti.
SET IDENTITY_INSERT [AnagraficaSubAgente] ON;
INSERT INTO [AnagraficaSubAgente] ([Id], [Cognome], [Nome], [TipoSubAgente], [Login], [Password], [AttivaScadenzaPwd], [isDeleted])
VALUES (1, 'Amministratore', '', 0, 'admin', 'admin', 0, 0);
SET IDENTITY_INSERT [AnagraficaSubAgente] OFF;
