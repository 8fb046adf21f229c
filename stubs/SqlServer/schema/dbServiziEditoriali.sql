-- Stand-in data for the remote server (Microsoft SQL Server "OVH", not to be had): tables of the
-- databases dbServiziEditoriali and GaltadexServer<year> (both take this same script), written
-- from what 005 (Mapping/OVH, Query/GALTADEX_OVH), 011, 015 and 007 read and write there, plus
-- the source tables of the download files (same layout as the local tables they load).
-- Licenze_Sblocchi stays empty: no licence row is ever shipped or made.

CREATE TABLE [Adozioni] (
    [IdAdozioni] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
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
    [PossessoAgenti] varchar(10) NULL,
    [Cod_Tet] varchar(20) NULL
);

CREATE TABLE [AgenzieAlnerel] (
    [IdAgenziaAlnerel] int NOT NULL PRIMARY KEY,
    [IdSezione] int NULL,
    [Data] varchar(30) NULL,
    [DisPro] varchar(10) NULL,
    [Codice] varchar(20) NULL,
    [CodAgg] int NULL,
    [CodCli] varchar(20) NULL,
    [RagSoc] nvarchar(200) NULL,
    [Indirizzo] nvarchar(200) NULL,
    [Cap] varchar(10) NULL,
    [IdComune] int NULL,
    [IdProvincia] int NULL,
    [IdRegione] int NULL,
    [Piva] varchar(20) NULL,
    [Telefono] varchar(50) NULL,
    [Telefono2] varchar(50) NULL,
    [Fax] varchar(50) NULL,
    [Email] nvarchar(200) NULL,
    [Sito] nvarchar(200) NULL,
    [Note] nvarchar(max) NULL,
    [Flag_dg] varchar(10) NULL,
    [FlagSta] varchar(10) NULL,
    [Adoz] int NULL,
    [ggAper] varchar(50) NULL,
    [OraAper] varchar(50) NULL,
    [Memo1] nvarchar(max) NULL,
    [MemoPro] nvarchar(max) NULL,
    [Esport] varchar(10) NULL,
    [Controllo] varchar(10) NULL,
    [ContEsport] int NULL,
    [TipoExportScuola] int NULL,
    [ContEsportTrend] int NULL,
    [FlagDistretti] int NULL,
    [EmailPec] nvarchar(200) NULL,
    [CodiceSDI] varchar(20) NULL
);

CREATE TABLE [AgenzieProvince] (
    [IdAgenzia] int NULL,
    [IdProvincia] int NULL,
    [ScuoleSU] bit NULL,
    [ScuoleMM] bit NULL,
    [ScuoleEE] bit NULL,
    [CodEd] int NULL
);

CREATE TABLE [Comuni] (
    [IDComune] int NOT NULL PRIMARY KEY,
    [IDProvincia] int NULL,
    [Comune] nvarchar(100) NULL,
    [CodiceComuneDiNascita] varchar(10) NULL,
    [CAP] varchar(10) NULL
);

CREATE TABLE [Province] (
    [IDProvincia] int NOT NULL PRIMARY KEY,
    [IDRegione] int NULL,
    [Provincia] varchar(5) NULL,
    [NomeProvincia] nvarchar(100) NULL,
    [CapoluogoProvincia] bit NULL
);

CREATE TABLE [Regioni] (
    [IDRegione] int NOT NULL PRIMARY KEY,
    [Regione] nvarchar(100) NULL
);

CREATE TABLE [Editori] (
    [CODED] int NOT NULL PRIMARY KEY,
    [CODAGG] int NULL,
    [SIGLA] varchar(20) NULL,
    [EDITORE] nvarchar(200) NULL,
    [EDITOREAIE] nvarchar(200) NULL,
    [INDI] nvarchar(200) NULL,
    [CAP] varchar(10) NULL,
    [COMUNE] nvarchar(100) NULL,
    [PRO] varchar(5) NULL,
    [GESTITO] varchar(10) NULL,
    [CODEDALT] int NULL,
    [DISTRIB] varchar(10) NULL,
    [RAGGEDI] int NULL,
    [TEL] varchar(50) NULL,
    [TEL2] varchar(50) NULL,
    [FAX] varchar(50) NULL,
    [INTERNET] nvarchar(200) NULL,
    [EMAIL] nvarchar(200) NULL
);

CREATE TABLE [GruppiEditoriali] (
    [CODRED] int NULL,
    [CODAGG] int NULL,
    [RAGGEDIT] nvarchar(200) NULL
);

CREATE TABLE [Libri] (
    [DATA] varchar(30) NULL,
    [UTENTE] varchar(50) NULL,
    [ANN] varchar(10) NULL,
    [CDPAR] int NULL,
    [CODAGG] int NULL,
    [AUTORE] nvarchar(200) NULL,
    [DEPAR] nvarchar(300) NULL,
    [CODMAT] int NULL,
    [CODED] int NULL,
    [CODROM] varchar(20) NULL,
    [CODLIB] varchar(20) NULL,
    [CODOPE] varchar(20) NULL,
    [VOL] varchar(20) NULL,
    [VOLB] varchar(20) NULL,
    [CODDIS] varchar(20) NULL,
    [CODBAR] varchar(30) NULL,
    [PREZZO] float NULL,
    [EURO] float NULL,
    [VARIATO] varchar(10) NULL,
    [DATPRE] varchar(30) NULL,
    [CONTROLLO] varchar(10) NULL,
    [TIPSCU] varchar(10) NULL,
    [CL1] varchar(10) NULL,
    [CL2] varchar(10) NULL,
    [CL3] varchar(10) NULL,
    [CL4] varchar(10) NULL,
    [CL5] varchar(10) NULL,
    [TIPSCU1] varchar(10) NULL,
    [TIPSCU2] varchar(10) NULL,
    [TIPSCU3] varchar(10) NULL,
    [PAGINE] float NULL,
    [PAGINE1] varchar(20) NULL,
    [NOVITA] varchar(10) NULL,
    [SCONTO] float NULL,
    [TIPLIB] varchar(10) NULL,
    [ALIVA] varchar(10) NULL,
    [ESAURITO] varchar(10) NULL,
    [NOTAC] nvarchar(200) NULL,
    [SCORTA] float NULL,
    [RIORDI] float NULL,
    [UBICAZ] varchar(20) NULL,
    [ESPORT] varchar(10) NULL,
    [ANNOEDI] varchar(10) NULL,
    [CodISBN] varchar(20) NOT NULL PRIMARY KEY,
    [PAGINE2] varchar(20) NULL
);

CREATE TABLE [Tbl_ISBN_DIGITALI] (
    [Codice] varchar(20) NULL,
    [ISBN_DIGITALE] varchar(20) NULL
);

CREATE TABLE [Materie] (
    [ANN] varchar(10) NULL,
    [COD] int NULL,
    [CODAGG] int NULL,
    [SIGLA] varchar(20) NULL,
    [PRIORITA] varchar(10) NULL,
    [CODMATERIA] varchar(20) NULL,
    [DESCRI] nvarchar(200) NULL
);

CREATE TABLE [MaterieMinisteriali] (
    [DATA] datetime NULL,
    [COD] varchar(20) NULL,
    [DESCRI] nvarchar(200) NULL,
    [CONTROLLO] varchar(10) NULL,
    [Sort] int NULL
);

CREATE TABLE [Protocollo] (
    [NumProtocollo] int NULL,
    [DataProtocollo] varchar(30) NULL,
    [CodScuola] varchar(20) NULL,
    [Esportato] bit NULL,
    [DataEsportazione] datetime NULL,
    [Stampato] bit NULL
);

CREATE TABLE [Scuole] (
    [CodScuola] varchar(20) NOT NULL PRIMARY KEY,
    [ExCodice] varchar(20) NULL,
    [NomeScuola] nvarchar(200) NULL,
    [Indirizzo] nvarchar(200) NULL,
    [Frazione] nvarchar(100) NULL,
    [Cap] varchar(10) NULL,
    [IdComune] int NULL,
    [IdProvincia] int NULL,
    [IdRegione] int NULL,
    [Telefono] varchar(50) NULL,
    [Telefono2] varchar(50) NULL,
    [Fax] varchar(50) NULL,
    [Email] nvarchar(200) NULL,
    [Sito] nvarchar(200) NULL,
    [SeVar] varchar(10) NULL,
    [DataVariazione] datetime NULL,
    [CodSede] varchar(20) NULL,
    [TipoIstituto] varchar(10) NULL,
    [JsonDettaglio] nvarchar(max) NULL
);

CREATE TABLE [MappaScuola] (
    [IdMappaScuola] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CodScuola] varchar(20) NULL,
    [TipoScuola] varchar(10) NULL,
    [CodSpr] varchar(20) NULL,
    [CodSpe] varchar(20) NULL,
    [Sezione] varchar(20) NULL,
    [Classe] varchar(10) NULL,
    [Alunni] int NULL,
    [Suffisso] varchar(20) NULL,
    [Licei] varchar(20) NULL,
    [Classico] varchar(20) NULL,
    [TipoInserimento] varchar(20) NULL,
    [NumDelibera] varchar(50) NULL,
    [DataDelibera] varchar(30) NULL,
    [CausaleSforamento] varchar(20) NULL,
    [TestoMotivo] nvarchar(max) NULL,
    [FlagTetto] varchar(10) NULL,
    [TettoSpesa] float NULL,
    [Spesa] float NULL,
    [AlunniNonVedenti] int NULL,
    [AlunniIpovedenti] int NULL,
    [AlunniDislessici] int NULL,
    [Cod_Tet] varchar(20) NULL,
    [NProt] varchar(50) NULL,
    [DataProt] varchar(30) NULL
);

CREATE TABLE [TipiScuola] (
    [CodTipoSc] varchar(10) NOT NULL PRIMARY KEY,
    [DescTipoScuola] nvarchar(100) NULL,
    [ElencoTipiScuola] varchar(100) NULL,
    [OrdTipiScu] varchar(10) NULL
);

CREATE TABLE [CombinazioniTipoSprSpe] (
    [CodTipoSc] varchar(10) NULL,
    [CodSpr] varchar(20) NULL,
    [CodSpe] varchar(20) NULL,
    [Descrizione] nvarchar(200) NULL,
    [Ordine] int NULL,
    [IdCarica] int NULL
);

CREATE TABLE [DisciplineAie] (
    [Descrizione] nvarchar(200) NULL
);

CREATE TABLE [Sezioni] (
    [IdSezAlnerel] int NOT NULL PRIMARY KEY,
    [RagSoc] nvarchar(200) NULL,
    [Indirizzo] nvarchar(200) NULL,
    [Cap] varchar(10) NULL,
    [IdComune] int NULL,
    [IdProvincia] int NULL,
    [IdRegione] int NULL,
    [Piva] varchar(20) NULL,
    [Telefono] varchar(50) NULL,
    [Telefono2] varchar(50) NULL,
    [Fax] varchar(50) NULL,
    [Email] nvarchar(200) NULL,
    [Sito] nvarchar(200) NULL,
    [ContEsport] int NULL
);

CREATE TABLE [SocioAgenzie] (
    [IdSocio] int NULL,
    [IdAgenzia] int NULL,
    [IdQualifica] int NULL
);

CREATE TABLE [SocioAlnerel] (
    [IdSocio] int NOT NULL PRIMARY KEY,
    [IdAgenziaAlnerel] int NULL,
    [IdSezione] int NULL,
    [NumTessera] int NULL,
    [Cognome] nvarchar(100) NULL,
    [Nome] nvarchar(100) NULL,
    [DataNasc] varchar(30) NULL,
    [Sesso] varchar(1) NULL,
    [IdComuneNasc] int NULL,
    [IdProvinciaNasc] int NULL,
    [IdComuneRes] int NULL,
    [IdProvinciaRes] int NULL,
    [IndirizzoRes] nvarchar(200) NULL,
    [CapRes] varchar(10) NULL,
    [IdComuneLav] int NULL,
    [IdProvinciaLav] int NULL,
    [IndirizzoLav] nvarchar(200) NULL,
    [CapLav] varchar(10) NULL,
    [Telefono] varchar(50) NULL,
    [Cellulare] varchar(50) NULL,
    [Fax] varchar(50) NULL,
    [CodFisc] varchar(20) NULL,
    [IdCaricaSezione] int NULL,
    [IdCaricaNazionale] int NULL,
    [Email] nvarchar(200) NULL,
    [ZonaVaria] nvarchar(200) NULL,
    [PosizioneLavorativa] nvarchar(200) NULL,
    [QuotaNazionale] float NULL,
    [QuotaSezione] float NULL,
    [Note] nvarchar(max) NULL,
    [Privacy] int NULL,
    [ContEsport] int NULL,
    [UltimoAnnoPagato] int NULL,
    [PolizzaRas] int NULL,
    [PolizzaPrevidenzaRas] int NULL,
    [PolizzaPrevidenzaEnasarco] int NULL,
    [PolizzaPrevidenzaINPS] int NULL,
    [Annullato] varchar(10) NULL
);

CREATE TABLE [Qualifiche] (
    [IdQualifica] int NOT NULL PRIMARY KEY,
    [DescQualifica] nvarchar(100) NULL
);

CREATE TABLE [RaggDistrProm] (
    [DATA] datetime NULL,
    [DISPRO] varchar(10) NULL,
    [CODED] int NULL,
    [CODICE] int NULL,
    [TIPSCU] varchar(10) NULL,
    [ZONA] nvarchar(100) NULL,
    [REGIONE] nvarchar(100) NULL,
    [ESPORT] varchar(10) NULL,
    [CONTROLLO] varchar(10) NULL,
    [ControlloLetti] varchar(10) NULL
);

CREATE TABLE [ExpAdozioni] (
    [TipoClient] varchar(20) NULL,
    [IdClient] int NULL,
    [CodScuola] varchar(20) NULL,
    [DataEsportazione] varchar(30) NULL,
    [Esportato] smallint NULL,
    [NumExp] int NULL
);

CREATE TABLE [tmpSostituzione] (
    [CodScuola] varchar(20) NULL,
    [NewIsbn] int NULL,
    [TotLibriPrima] int NULL,
    [TotLibriDopo] int NULL
);

CREATE TABLE [TBL_Report_A_SOSTITUZIONE] (
    [IdTBL_Report_A_SOSTITUZIONE] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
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
    [PossessoAgenti] varchar(10) NULL,
    [CodMeccanografico] varchar(20) NULL,
    [TipoScuola] varchar(10) NULL
);

CREATE TABLE [TBL_Report_MappaScuola_A_SOSTITUZIONE] (
    [TipoScuola] varchar(10) NULL,
    [CodScuola] varchar(20) NULL,
    [Classe] varchar(10) NULL,
    [Sezione] varchar(20) NULL,
    [CodSpr] varchar(20) NULL,
    [CodSpe] varchar(20) NULL,
    [Spesa] float NULL,
    [FlagTetto] varchar(10) NULL,
    [Alunni] int NULL,
    [AlunniNonVedenti] int NULL,
    [AlunniIpovedenti] int NULL,
    [AlunniDislessici] int NULL,
    [Cod_Tet] varchar(20) NULL,
    [CLIID] int NULL,
    [Tipo] varchar(20) NULL
);

CREATE TABLE [SediScolastiche] (
    [CodSede] varchar(20) NULL,
    [NomeSede] nvarchar(200) NULL,
    [Indirizzo] nvarchar(200) NULL,
    [Frazione] nvarchar(100) NULL,
    [Cap] varchar(10) NULL,
    [IdComune] int NULL,
    [IdProvincia] int NULL,
    [IdRegione] int NULL,
    [Telefono] varchar(50) NULL,
    [Telefono2] varchar(50) NULL,
    [Fax] varchar(50) NULL,
    [EmailIstituzionale] nvarchar(200) NULL,
    [Email] nvarchar(200) NULL,
    [SeVar] varchar(10) NULL,
    [DataVariazione] datetime NULL,
    [Distretto] varchar(20) NULL,
    [XSocio] varchar(10) NULL,
    [TipoScuola] varchar(10) NULL,
    [ScuolaStatale] int NULL,
    [Preside] nvarchar(200) NULL,
    [VicePreside] nvarchar(200) NULL,
    [Bibliotecario] nvarchar(200) NULL,
    [XSezioni] varchar(20) NULL,
    [XAlunni] varchar(20) NULL,
    [SeggioElettorale] varchar(10) NULL,
    [SantoPatrono] nvarchar(100) NULL,
    [PartitaIva] varchar(20) NULL,
    [XAlnerel] varchar(10) NULL,
    [XDocenti] int NULL,
    [XUpdate] datetime NULL,
    [DescSperimentazione] nvarchar(200) NULL,
    [NoteAStampa] nvarchar(max) NULL,
    [NoteInterne] nvarchar(max) NULL,
    [SabatoChiuso] int NULL,
    [FoglioScuola] int NULL,
    [Sito] nvarchar(200) NULL,
    [OraMattinoInizio] varchar(10) NULL,
    [OraMattinoFine] varchar(10) NULL,
    [OraMattinoIntInizio] varchar(10) NULL,
    [OraMattinoIntFine] varchar(10) NULL,
    [OraPomeriggioInizio] varchar(10) NULL,
    [OraPomeriggioFine] varchar(10) NULL,
    [OraPomeriggioIntInizio] varchar(10) NULL,
    [OraPomeriggioIntFine] varchar(10) NULL,
    [codForteSistema] varchar(20) NULL,
    [DescTipoIstituto] nvarchar(200) NULL,
    [DescCaratteristica] nvarchar(200) NULL,
    [CodIstitutoRif] varchar(20) NULL,
    [CodMecc1112] varchar(20) NULL,
    [AlunniOrgDiritto] int NULL,
    [ClassiOrgFatto] int NULL
);

CREATE TABLE [Licenze_Sblocchi] (
    [IdAnagrafica] int NULL,
    [Anno] int NULL,
    [IdDistributore] int NULL,
    [Pacchetto] varchar(20) NULL,
    [CodiceKey] varchar(100) NULL,
    [ConfigurazionePC1] nvarchar(200) NULL,
    [ConfigurazionePC2] nvarchar(200) NULL,
    [ConfigurazionePC3] nvarchar(200) NULL,
    [CodiceComunicato] varchar(100) NULL,
    [DataLicenza] datetime NULL,
    [Importo] float NULL,
    [Notes] nvarchar(max) NULL,
    [NumFat] varchar(50) NULL,
    [DataFat] datetime NULL,
    [ImpFat] float NULL,
    [Rete] bit NULL,
    [IdCorpo] int NULL
);

CREATE TABLE [ElencoGeneraleDistributori] (
    [IdAgenzia] int NULL,
    [CodEd] int NULL,
    [EDITORE] nvarchar(200) NULL,
    [IdProvincia] int NULL,
    [Provincia] varchar(5) NULL,
    [TipoScuolaEE] varchar(1) NULL,
    [TipoScuolaMM] varchar(1) NULL,
    [TipoScuolaSU] varchar(1) NULL
);

CREATE TABLE [TabVersionePrg] (
    [VersioneGaltadexSql] varchar(20) NULL,
    [VersioneGaltadexLibrerie] varchar(20) NULL
);

CREATE TABLE [GALTADEX_CNF_AGGIORNAAGENZIE] (
    [IDAGENZIAANARPE] int NULL,
    [idAgenziaAlnerel] int NULL,
    [AggiornaMandati] bit NULL,
    [AggiornaTemplateGriglia] bit NULL,
    [AggiornaSediScolastiche] bit NULL,
    [AggiornaDocenti] bit NULL,
    [AggiornaMaterieMinisteriali] bit NULL
);

CREATE TABLE [GALTADEX_CNF_Moduli_Agenzia] (
    [CodiceModulo] varchar(50) NULL,
    [idAgenziaAlnerel] int NULL,
    [Attivazione] bit NULL,
    [Area] varchar(50) NULL,
    [SortIndex] int NULL
);

CREATE TABLE [GALTADEX_CNF_STATISTICHE_ADOZIONALI] (
    [CodIsbn] varchar(20) NULL,
    [idprovincia] int NULL,
    [coded] int NULL,
    [codscuola] varchar(20) NULL,
    [euro] float NULL,
    [Alunni] int NULL,
    [idagenzia] int NULL,
    [scuolesu] bit NULL,
    [scuoleMM] bit NULL,
    [ScuoleEE] bit NULL,
    [AliquotaIva] varchar(10) NULL,
    [DaAcquistare] varchar(10) NULL,
    [inizioCiclo] bit NULL,
    [NuovaAdozione] varchar(10) NULL,
    [Privata] bit NULL,
    [Consigliato] varchar(10) NULL,
    [Disciplina] nvarchar(200) NULL
);

CREATE TABLE [GALTADEX_CNF_TEMPLATEGRIGLIA] (
    [id] int NOT NULL PRIMARY KEY,
    [TipoFlusso] varchar(100) NULL,
    [SubTipoFlusso] varchar(100) NULL,
    [ParametriGriglia] nvarchar(max) NULL,
    [ParametriTextGriglia] nvarchar(max) NULL,
    [Versione] int NULL
);

CREATE TABLE [GALTADEX_DIZ_ENASARCO] (
    [Anno] int NOT NULL PRIMARY KEY,
    [Aliquota] float NULL,
    [MinimaleMono] float NULL,
    [MinimalePluri] float NULL,
    [MassimaleMono] float NULL,
    [MassimalePluri] float NULL
);

CREATE TABLE [GALTADEX_Tbl_AnagraficaSubAgente] (
    [Cognome] nvarchar(100) NULL,
    [Nome] nvarchar(100) NULL,
    [DataNasc] datetime NULL,
    [Indirizzo] nvarchar(200) NULL,
    [Cap] varchar(10) NULL,
    [IdComune] int NULL,
    [IdProvincia] int NULL,
    [Telefono] varchar(50) NULL,
    [Cellulare] varchar(50) NULL,
    [CodFisc] varchar(20) NULL,
    [PIva] varchar(20) NULL,
    [Email] nvarchar(200) NULL,
    [Annullato] varchar(10) NULL,
    [TipoSubAgente] int NULL,
    [Login] nvarchar(100) NULL,
    [Password] nvarchar(100) NULL,
    [AttivaScadenzaPwd] int NULL,
    [DataScadenzaPwd] datetime NULL,
    [isDeleted] bit NULL,
    [NumTessera] int NULL,
    [id] int NULL,
    [Idagenzia] int NULL
);

CREATE TABLE [GALTADEX_Tbl_Parametri_Provvigioni] (
    [IdAgente] int NULL,
    [TipoFiltro] nvarchar(1) NULL,
    [Prog] int NULL,
    [Scelta] nvarchar(100) NULL,
    [Classe] nvarchar(1) NULL,
    [Azione] int NULL,
    [Abbattimento] decimal(6,2) NULL,
    [Possesso] bit NULL,
    [ProvvigioneEE] decimal(6,2) NULL,
    [ProvvigioneMM] decimal(6,2) NULL,
    [ProvvigioneSU] decimal(6,2) NULL,
    [Defiscalizzazione] smallint NULL,
    [Trattenuta] smallint NULL,
    [TipoTrattenuta] smallint NULL,
    [Note] varchar(50) NULL,
    [Idagenzia] int NULL,
    [Datains] datetime NULL DEFAULT GETDATE()
);

CREATE TABLE [GALTADEX_Tbl_ZonaAgenti] (
    [CodMeccanografico] varchar(20) NULL,
    [IdSubAgente] int NULL,
    [CodEditore] varchar(20) NULL,
    [Idagenzia] int NULL,
    [DataIns] datetime NULL DEFAULT GETDATE()
);

CREATE TABLE [GALTADEX_TBL_DOCENTE] (
    [Codice] varchar(50) NOT NULL PRIMARY KEY,
    [Titolo] nvarchar(50) NULL,
    [Nome] nvarchar(100) NULL,
    [Cognome] nvarchar(100) NULL,
    [Denominazione] nvarchar(200) NULL,
    [Sesso] varchar(1) NULL,
    [DataNascita] datetime NULL,
    [ComuneNascita] nvarchar(100) NULL,
    [ProvNascita] varchar(5) NULL,
    [CodFis] varchar(20) NULL,
    [CodiceGruppoMaterie] varchar(50) NULL,
    [Materia] nvarchar(200) NULL,
    [CodScuole_Scuole] varchar(20) NULL,
    [CodSede_Scuole] varchar(20) NULL,
    [Presidenza] nvarchar(200) NULL,
    [Indirizzo] nvarchar(200) NULL,
    [Comune] nvarchar(100) NULL,
    [Prov] varchar(5) NULL,
    [Cap] varchar(10) NULL,
    [Telefono1] varchar(50) NULL,
    [TipoTelefono1] varchar(20) NULL,
    [Telefono2] varchar(50) NULL,
    [TipoTelefono2] varchar(20) NULL,
    [Email] nvarchar(200) NULL,
    [GiornoLibero] varchar(20) NULL,
    [Note] nvarchar(max) NULL,
    [ISNote] bit NULL,
    [xAlnerel] bit NULL,
    [IdUtente] int NULL,
    [Utente] nvarchar(100) NULL,
    [DataIns] datetime NULL DEFAULT GETDATE(),
    [DataMod] datetime NULL DEFAULT GETDATE(),
    [isOVHUpdated] bit NULL,
    [DataOVHUpdated] datetime NULL,
    [xanarpe] bit NULL,
    [codice_Docente] varchar(50) NULL
);

CREATE TABLE [GALTADEX_TBL_DOCENTEMAPPA] (
    [id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Codice_Docenti] varchar(50) NULL,
    [CodScuole_Scuole] varchar(20) NULL,
    [CodSede_Scuole] varchar(20) NULL,
    [Istituto] nvarchar(200) NULL,
    [CodiceGruppoMaterie] varchar(50) NULL,
    [Materia] nvarchar(200) NULL,
    [Classe] int NULL,
    [Sezione] varchar(20) NULL,
    [TipoIstituto_Scuole] varchar(10) NULL,
    [CodiceSperim_Mappa] varchar(20) NULL,
    [CodiceSpecializ_Mappa] varchar(20) NULL,
    [Cod_Materie] varchar(50) NULL,
    [Disciplina] nvarchar(200) NULL,
    [isScuolaPrincipale] bit NULL,
    [IdUtente] int NULL,
    [Utente] nvarchar(100) NULL,
    [DataIns] datetime NULL DEFAULT GETDATE(),
    [DataMod] datetime NULL DEFAULT GETDATE(),
    [codfis_docenti] varchar(20) NULL
);

CREATE TABLE [GALTADEX_TBL_DOCENTEMAPPACLASSI] (
    [id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Codice_Docenti] varchar(50) NULL,
    [Classe] int NULL,
    [Sezione] varchar(20) NULL,
    [CodiceSperim_Mappa] varchar(20) NULL,
    [CodiceSpecializ_Mappa] varchar(20) NULL,
    [Cod_Materie] varchar(50) NULL,
    [Disciplina] nvarchar(200) NULL,
    [IdUtente] int NULL,
    [Utente] nvarchar(100) NULL,
    [DataIns] datetime NULL DEFAULT GETDATE(),
    [DataMod] datetime NULL DEFAULT GETDATE(),
    [CodSede_Scuole] varchar(20) NULL,
    [codfis_docenti] varchar(20) NULL,
    [TipoIstituto_Scuole] varchar(10) NULL
);

CREATE TABLE [GALTADEX_Tbl_DocenteOrari] (
    [id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Codice_Docenti] varchar(50) NULL,
    [Lun] varchar(20) NULL,
    [Mar] varchar(20) NULL,
    [Mer] varchar(20) NULL,
    [Gio] varchar(20) NULL,
    [Ven] varchar(20) NULL,
    [Sab] varchar(20) NULL,
    [CodFis] varchar(20) NULL
);

CREATE TABLE [GALTADEX_TBL_DOCENTEORARIO] (
    [id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Codice_Docenti] varchar(50) NULL,
    [Lun] varchar(20) NULL,
    [Mar] varchar(20) NULL,
    [Mer] varchar(20) NULL,
    [Gio] varchar(20) NULL,
    [Ven] varchar(20) NULL,
    [Sab] varchar(20) NULL,
    [CodFis] varchar(20) NULL
);

CREATE TABLE [GALTADEX_Tbl_MaterieSidi] (
    [TipoIstituto] varchar(10) NULL,
    [Classe] int NULL,
    [CodiceMateriaSidi] varchar(20) NULL,
    [DescrizioneMateriaSidi] nvarchar(200) NULL,
    [CodiceMateriaMinisteriale] varchar(20) NULL,
    [SiglaDisc] varchar(20) NULL
);

-- The download flags of each agency, read and cleared by the WsAdozioni stand-in
-- (GetSituazioneCNF_Adozioni, SetAggiornaCNF_Adozioni).
CREATE TABLE [CNF_Adozioni] (
    [IdAgenzia] int NOT NULL PRIMARY KEY,
    [AggiornaProvince] bit NOT NULL DEFAULT 0,
    [AggiornaComuni] bit NOT NULL DEFAULT 0,
    [AggiornaTipoSprSpe] bit NOT NULL DEFAULT 0,
    [AggiornaSediScolastiche] bit NOT NULL DEFAULT 0,
    [AggiornaScuole] bit NOT NULL DEFAULT 0,
    [AggiornaMappaScuola] bit NOT NULL DEFAULT 0,
    [AggiornaEditori] bit NOT NULL DEFAULT 0,
    [AggiornaMaterie] bit NOT NULL DEFAULT 0,
    [AggiornaDisciplineAie] bit NOT NULL DEFAULT 0,
    [AggiornaLibri] bit NOT NULL DEFAULT 0,
    [AggiornaAdozioni] bit NOT NULL DEFAULT 0,
    [AggiornaProtocollo] bit NOT NULL DEFAULT 0,
    [AggiornaAgenziaAlnerel] bit NOT NULL DEFAULT 0,
    [AggiornaAgenzieProvince] bit NOT NULL DEFAULT 0,
    [AggiornaSocioAlnerel] bit NOT NULL DEFAULT 0,
    [AggiornaSocioAgenzie] bit NOT NULL DEFAULT 0
);
