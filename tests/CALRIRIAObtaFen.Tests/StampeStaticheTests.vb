Imports CALRIRIA.STRUTTURE

''' <summary>
''' The statistics' pickers and selections against the SQL Server stand-in: the school picker fed with a
''' table (Frm_Shared_Seleziona_2Campi, as Frm_Stampe_Fogli_Scuole opens it) and the three-year middle
''' school statistics (Frm_S_tampeStatistiche_MAMM): towns of two provinces, subjects after a sub-agent; the adoption
''' statistics' print with only the narrative exclusion ticked.
''' </summary>
Public Class StampeStaticheTests
    Const Db As String = "stampe_statiche"
    Const Anno As Integer = 2034
    Const Agenzia As Integer = 1701

    ''' <summary>The picker as the school sheets' search opens it: the chosen row's code and name come back.</summary>
    <Fact>
    Public Sub SelezionaSede_DaTabella_CodiceENomeDellaRigaScelta()
        Semina()
        Dim err As String = ""
        CALRIRIA.CARICAMENTODATI.SediScolatiche.CaricaSediScolastiche(err)
        Assert.Equal("", err)
        Dim esito As Boolean, codice As String = "", nome As String = ""
        SuThreadSTA(Sub()
                        Dim f As New CALRIRIA.ObtaFen.Frm_Shared_Seleziona_2Campi(CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.SediScolastiche, "",
                                                                                 InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche.ToTable)
                        f.Show()
                        Attendi()
                        Dim g = DirectCast(Controllo(f, "UGriglia"), CALRIRIA.GRIGLIA.uc.ucGriglia)
                        g.CurrentGridView.FocusedRowHandle = Enumerable.Range(0, g.GetRowCount).Single(Function(i) g.GetCellValue(i, "CodSede").ToString = "LTIC17200Y")
                        DirectCast(Controllo(f, "CmdSalva"), Button).PerformClick()
                        Attendi()
                        esito = f._Esito : codice = f._Codice : nome = f._Descrizione1
                    End Sub)
        Assert.True(esito)
        Assert.Equal("LTIC17200Y", codice)
        Assert.Equal("IC LATINA", nome)
    End Sub

    ''' <summary>Two provinces each with a town named SAN FELICE: both towns are listed.</summary>
    <Fact>
    Public Sub TriennioMedie_ComuniOmonimiDiDueProvince_EntrambiElencati()
        Semina()
        Dim comuni As New List(Of String)
        SuThreadSTA(Sub()
                        Using f As New CALRIRIA.ObtaFen.Frm_S_tampeStatistiche_MAMM
                            f.Show()
                            Attendi()
                            Dim g As Object = Controllo(f, "dgvComuni")
                            For r As Integer = 0 To g.Rows.Count - 1
                                comuni.Add(CStr(g.Cells(r, "Comune").Value) & "/" & CStr(g.Cells(r, "IdProvincia").Value))
                            Next
                        End Using
                    End Sub)
        comuni.Sort()
        Assert.Equal({"SAN FELICE/1701", "SAN FELICE/1702"}, comuni)
    End Sub

    ''' <summary>A sub-agent without provinces is chosen, then the choice is cleared: the subjects are listed again.</summary>
    <Fact>
    Public Sub TriennioMedie_SubAgenteSenzaProvinceEPoiNessuno_MaterieDiNuovoElencate()
        Semina()
        Dim prima, durante, dopo As Integer
        SuThreadSTA(Sub()
                        Using f As New CALRIRIA.ObtaFen.Frm_S_tampeStatistiche_MAMM
                            f.Show()
                            Attendi()
                            Dim materie As Object = Controllo(f, "IGridMaterie")
                            Dim agente As Object = Controllo(f, "SLE_SubAgente")
                            prima = materie.Rows.Count
                            agente.EditValue = 1701
                            Attendi()
                            durante = materie.Rows.Count
                            agente.EditValue = Nothing
                            Attendi()
                            dopo = materie.Rows.Count
                        End Using
                    End Sub)
        Assert.Equal(1, prima)
        Assert.Equal(0, durante)
        Assert.Equal(1, dopo)
    End Sub

    ''' <summary>Only the narrative exclusion ticked (it adds no subject): the print by publisher still opens its preview.</summary>
    <Theory>
    <InlineData(GetType(CALRIRIA.ObtaFen.Frm_StampeStatiche_Adozionali_NEW))>
    <InlineData(GetType(CALRIRIA.ObtaFen.Frm_StampeStatiche_Adozionali))>
    Public Sub StatisticheAdozionali_SoloEsclusioneNarrative_StampaPerEditore(ByVal iForm As Type)
        Assert.Equal(1, StampaPerEditore(iForm, Sub(f) CType(Controllo(f, "ck_PA_Narrative"), Object).Checked = True)(0))
    End Sub

    ''' <summary>A protocol date typed as 05-06-2034 (not dd/mm/yyyy): the print by publisher shows one message and no preview.</summary>
    <Theory>
    <InlineData(GetType(CALRIRIA.ObtaFen.Frm_StampeStatiche_Adozionali_NEW))>
    <InlineData(GetType(CALRIRIA.ObtaFen.Frm_StampeStatiche_Adozionali))>
    Public Sub StatisticheAdozionali_DataProtocolloSenzaBarre_UnMessaggioNessunaAnteprima(ByVal iForm As Type)
        Assert.Equal({0, 1}, StampaPerEditore(iForm, Sub(f) Controllo(f, "txtDataProt").Text = "05-06-2034"))
    End Sub

    ''' <summary>The form on the seeded archive, set by iImposta, prints by publisher: the previews and the messages it showed modally.</summary>
    Private Shared Function StampaPerEditore(ByVal iForm As Type, ByVal iImposta As Action(Of Form)) As Integer()
        Semina()
        Dim viste As New HashSet(Of Form), anteprime As Integer, messaggi As Integer
        SuThreadSTA(Sub()
                        ' Answers as a user: closes each message and preview shown modally.
                        Using t As New Windows.Forms.Timer With {.Interval = 100}
                            AddHandler t.Tick, Sub()
                                                   For Each a As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso x.Visible AndAlso Mostrata(x) AndAlso viste.Add(x)).ToList()
                                                       If TypeOf a Is CALRIRIA.ObtaFen.FrmAntePrimaStampe Then anteprime += 1 Else messaggi += 1
                                                       a.Close()
                                                   Next
                                               End Sub
                            t.Start()
                            Using f As Form = CType(Activator.CreateInstance(iForm), Form)
                                f.Show()
                                Attendi()
                                iImposta(f)
                                CType(Controllo(f, "CmStampElenco"), Object).PerformClick()
                                Attendi()
                            End Using
                        End Using
                    End Sub)
        Return {anteprime, messaggi}
    End Function

    ''' <summary>
    ''' Two provinces (RM, LT) of the agency with a town SAN FELICE each, a school site in each, one
    ''' subject, a sub-agent with no zone, a middle school with one adoption; the tables the splash loads after a login.
    ''' </summary>
    Private Shared Sub Semina()
        Prepara(Db, Anno, Agenzia, "RM")
        Esegui(Db,
            "INSERT INTO Regioni (IDRegione, Regione) VALUES (1701, 'LAZIO');" &
            "INSERT INTO Province (IDProvincia, IDRegione, Provincia, NomeProvincia, CapoluogoProvincia) VALUES (1701, 1701, 'RM', 'ROMA', 1), (1702, 1701, 'LT', 'LATINA', 1);" &
            "INSERT INTO Comuni (IDComune, IDProvincia, Comune, CAP) VALUES (170101, 1701, 'SAN FELICE', '00100'), (170201, 1702, 'SAN FELICE', '04100');" &
            "INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd) VALUES (1701, 1701, 1, 1, 1, 1701), (1701, 1702, 1, 1, 1, 1701);" &
            "INSERT INTO SediScolastiche (CodSede, NomeSede, Indirizzo, Cap, IdComune, IdProvincia, IdRegione) VALUES " &
            "('RMIC17100X', 'IC ROMA', 'VIA UNO', '00100', 170101, 1701, 1701), ('LTIC17200Y', 'IC LATINA', 'VIA DUE', '04100', 170201, 1702, 1701);" &
            "INSERT INTO Materie (COD, SIGLA, PRIORITA, DESCRI) VALUES (1, 'MAT', '1', 'MATEMATICA');" &
            "INSERT INTO AnagraficaSubAgente (Id, Cognome, Nome, isDeleted) VALUES (1701, 'ROSSI', 'MARIO', 0);" &
            "INSERT INTO TipiScuola (CodTipoSc, DescTipoScuola) VALUES ('MM', 'SECONDARIA DI PRIMO GRADO');" &
            "INSERT INTO Scuole (CodScuola, NomeScuola, Indirizzo, Cap, IdComune, IdProvincia, IdRegione, TipoIstituto, CodSede) VALUES ('RMMM17101A', 'MEDIA UNO', 'VIA UNO', '00100', 170101, 1701, 1701, 'MM', 'RMIC17100X');" &
            "INSERT INTO Editori (CODED, SIGLA, EDITORE, RAGGEDI) VALUES (1701, 'ED1', 'EDITORE UNO', 0);" &
            "INSERT INTO Libri (CodISBN, AUTORE, DEPAR, CODED, CODMAT, EURO, NOVITA, CODOPE) VALUES ('9781701000011', 'ROSSI', 'MATEMATICA OGGI', 1701, 1, 20.5, 'N', '');" &
            "INSERT INTO Adozioni (CodTipoScuola, CodScuola, Classe, Sezione, CodSperimentazione, CodSpecializzazione, Combinazione, CodISBN, CodEditore, NuovaAdozione, Consigliato, DaAcquistare, Disciplina, AnnoAdo, Tipologia) VALUES " &
            "('MM', 'RMMM17101A', '1', 'A', '', '', 'ORDINARIO', '9781701000011', 1701, 'S', '', 'S', 'MATEMATICA', 2034, 'A');" &
            "INSERT INTO MappaScuola (CodScuola, TipoScuola, CodSpr, CodSpe, Classe, Sezione, Alunni) VALUES ('RMMM17101A', 'MM', '', '', '1', 'A', 21);")
        CALRIRIA.STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole = Nothing
        CALRIRIA.CARICAMENTODATI.AgenzieProvince.CaricaAgenzieProvinceElenco()
        CALRIRIA.CARICAMENTODATI.AgenzieProvince.CaricaAgenziaProvinceCompleto()
        CALRIRIA.CARICAMENTODATI.Comuni.CaricaComuni()
        CALRIRIA.CARICAMENTODATI.Editori.CaricaEditori()
        CALRIRIA.CARICAMENTODATI.Editori.CaricaEditoriAdozionali()
        CALRIRIA.CARICAMENTODATI.Adozioni.CaricaAdozioniRaggruppate()
        CALRIRIA.CARICAMENTODATI.MappaScuole.CaricaMappaScuola()
        Dim err As String = ""
        CALRIRIA.CARICAMENTODATI.Adozioni.CaricaAdozioniStampeLibri(CType(Programma.GetType("CALRIRIA.ObtaFen.InfoAzienda").GetField("_DatiAziendali").GetValue(Nothing), CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria), err)
        Assert.Equal("", err)
    End Sub
End Class
