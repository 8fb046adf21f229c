Imports System.Reflection
Imports CALRIRIA.ObtaFen
Imports EvteRio.Windows.iGridLib

''' <summary>
''' The warehouse load and unload forms (Frm_MAG_CARICO, FRM_MAG_SCARICO) and the school sites'
''' teachers (Frm_ArchiviBase_SediScolastiche), opened directly behind the licence check, against
''' the SQL Server stand-in; the modal windows are answered by FinestreAnagrafiche.
''' </summary>
Public Class MagazzinoSediTests
    Const Anno As Integer = 2034
    Const Articolo As String = "9788800001299"
    Const Bf As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>A sub-agent, a warehouse, an article at 2.44, the document types (counters at 0), a publishers' group.</summary>
    Private Shared Sub Magazzino(ByVal db As String)
        Prepara(db, Anno, 1301, "RM")
        Esegui(db, "INSERT INTO AnagraficaSubAgente (Id, Cognome, Nome, isDeleted) VALUES (1301, 'Rossi', 'Mario', 0)")
        AgentiMagazzinoTests.Magazzino(db)
        SuThreadSTA(Sub()
                        Using s As New Frm_Splash
                            For Each m As String In {"CaricaTemplateGriglia", "CaricaToolBar"}
                                GetType(Frm_Splash).GetMethod(m, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(s, Nothing)
                            Next
                        End Using
                    End Sub)
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.Magazzino.Articoli._DtElencoArticoli = Nothing
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.TipoDocumenti._DtElencoDocumenti = Nothing
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.Anagrafica_Magazzino._DtElencoMagazzini = Nothing
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.GruppiEditoriali._DtGruppiEditoriali = Nothing
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti = Nothing
    End Sub

    ''' <summary>
    ''' An unload to the sub-agent with automatic numbering: 2 pieces scanned, the unit price
    ''' changed to 3 in the grid, saved. The saved rows (the unload and the load mirrored into the
    ''' sub-agent's warehouse) hold the total 6, and the document group's counter moves to 1.
    ''' </summary>
    <Fact>
    Public Sub Scarico_SalvaIlTotaleDelPrezzoCambiatoEAvanzaIlContatore()
        Const db As String = "magazzino_sedi"
        Magazzino(db)
        FinestreAnagrafiche.Esegui(Sub()
                                       Dim f As New FRM_MAG_SCARICO(-1, CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.NUOVO)
                                       f.Show()
                                       Movimento(f, "Rossi", "DDTPC", 2)
                                       If Not f.IsDisposed Then f.Dispose()
                                   End Sub)
        Assert.Equal({"CAR 2 3 6", "SCA 2 3 6"}, Movimenti(db))
        Assert.Equal(1, CInt(Leggi(db, "SELECT Numerazione FROM DIZ_TIPODOCUMENTO WHERE Codice = 'DDTPC'").Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' A load from a publishers' group: typing in the supplier box opens the search over the form
    ''' (not at 0x0); the group picked, 5 pieces scanned, the unit price changed to 3, saved: the
    ''' saved row holds the total 15.
    ''' </summary>
    <Fact>
    Public Sub Carico_LaRicercaSiVedeEIlTotaleDelPrezzoCambiatoSiSalva()
        Const db As String = "magazzino_sedi_2"
        Magazzino(db)
        Dim ricerca As Drawing.Size
        FinestreAnagrafiche.Esegui(Sub()
                                       Dim f As New Frm_MAG_CARICO(-1, CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.NUOVO)
                                       f.Show()
                                       Attendi()
                                       Controllo(f, "TxtFornitore").Text = "Gruppo"
                                       Attendi(5)
                                       ricerca = Controllo(f, "URicerca").Size
                                       Controllo(f, "TxtFornitore").Text = ""
                                       Movimento(f, "Gruppo", "DDTA", 5)
                                       If Not f.IsDisposed Then f.Dispose()
                                   End Sub)
        Assert.True(ricerca.Width > 100 AndAlso ricerca.Height > 100, ricerca.ToString)
        Assert.Equal({"CAR 5 3 15"}, Movimenti(db))
    End Sub

    ''' <summary>
    ''' "Sgancia Docente" on the teacher of a school removes his class map rows for that school,
    ''' the local copy (by fiscal code) included; another school's rows stay.
    ''' </summary>
    <Fact>
    Public Sub SediScolastiche_SganciaDocenteCancellaLaMappaClassiLocale()
        Const db As String = "magazzino_sedi_3"
        Prepara(db, 2031, 1302)
        AnagraficheTests.PreparaScuolaEMaterie(db)
        Esegui(db, "INSERT INTO SediScolastiche (CodSede, NomeSede, Indirizzo, IdComune, IdProvincia, IdRegione, xSocio) VALUES ('RMIC00003', 'IC TRE', 'VIA TRE', 5800, 58, 12, '')")
        For Each sede In {"RMIC00001", "RMIC00003"}
            Esegui(db, "INSERT INTO TBL_DOCENTEMAPPA (Codice_Docenti, CodSede_Scuole, Istituto, codfis_docenti, isScuolaPrincipale) VALUES ('BIANCHI LUCAA1', @s, 'IC PROVA', 'BNCLCU', 1)", "@s", sede)
            Esegui(db, "INSERT INTO TBL_DOCENTEMAPPACLASSI_LOCALE (Codice_Docenti, Classe, Sezione, CodSede_Scuole, codfis_docenti) VALUES ('BIANCHI LUCAA1', 1, 'A', @s, 'BNCLCU')", "@s", sede)
        Next
        Esegui(db, "INSERT INTO TBL_DOCENTE (Codice, Cognome, Nome, Denominazione, CodFis, CodiceGruppoMaterie, Materia, ISNote, xAlnerel, IdUtente) VALUES ('BIANCHI LUCAA1', 'BIANCHI', 'LUCA', 'BIANCHI LUCA', 'BNCLCU', 'A1', 'MATEMATICA', 0, 0, 1)")
        Dim docenti As Integer = -1
        FinestreAnagrafiche.Esegui(Sub()
                                       Dim f As New Frm_ArchiviBase_SediScolastiche
                                       f.Show()
                                       Attendi()
                                       Seleziona(DirectCast(Controllo(f, "ucgriglia"), UcGriglia), "CodSede", "RMIC00001")
                                       DirectCast(Controllo(f, "Tab_AltriDAti"), DevComponents.DotNetBar.SuperTabControl).SelectedTabIndex = 1
                                       Dim d = DirectCast(Controllo(f, "uGrigliaDocenti"), UcGriglia)
                                       Sessione.Attendi(Function() d.GetDataViewGrid IsNot Nothing AndAlso d.GetDataViewGrid.Count = 1)
                                       docenti = d.GetDataViewGrid.Count
                                       Dim righe = DirectCast(d.GetType().GetProperty("DgvOggetto", Bf).GetValue(d), iGrid).Rows
                                       righe.Cast(Of iGRow)().First(Function(r) CStr(r.Cells("Denominazione").Value & "") = "BIANCHI LUCA").Selected = True
                                       Dim voce = d.GetType().GetProperty("TX_Speciale1", Bf).GetValue(d)
                                       voce.PerformClick()
                                       Attendi()
                                       f.Dispose()
                                   End Sub)
        Assert.Equal(1, docenti)
        Assert.Contains("Sicuro di voler Sganciare", FinestreAnagrafiche.Messaggi.Single())
        Assert.Equal({"RMIC00003"}, Leggi(db, "SELECT CodSede_Scuole FROM TBL_DOCENTEMAPPACLASSI_LOCALE").AsEnumerable.Select(Function(r) r(0).ToString).ToArray)
    End Sub

    ''' <summary>The rows saved by the movement forms: type, quantity, unit price, total.</summary>
    Private Shared Function Movimenti(ByVal db As String) As String()
        Return Leggi(db, "SELECT Tipo_Movimimento, Qta, PrezzoUnitario, PrezzoTot FROM MAG_MOVIMENTI_MAG ORDER BY Tipo_Movimimento").AsEnumerable.
            Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))).ToArray
    End Function

    ''' <summary>
    ''' A movement as a user enters it: the subject picked in the search, the document type, the
    ''' reason, the quantity, the barcode with Enter, the unit price edited in the grid to 3, save.
    ''' </summary>
    Private Shared Sub Movimento(ByVal f As Form, ByVal soggetto As String, ByVal tipoDoc As String, ByVal qta As Integer)
        Attendi()
        Controllo(f, "TxtFornitore").Text = soggetto
        Attendi(5)
        Dim ricerca As Control = Controllo(f, "URicerca")
        Dim dgv = DirectCast(ricerca.GetType.GetProperty("DgvOggetto", Bf).GetValue(ricerca), iGrid)
        dgv.Rows(0).Selected = True
        DirectCast(ricerca.GetType.GetProperty("CmdSalva", Bf).GetValue(ricerca), Button).PerformClick()
        Attendi()
        DirectCast(Controllo(f, "comboTipoDoc"), ComboBox).SelectedValue = tipoDoc
        DirectCast(Controllo(f, "DDataDoc"), DevComponents.Editors.DateTimeAdv.DateTimeInput).Value = New Date(Anno, 9, 15)
        Controllo(f, "TxtCausale").Text = "Movimento di prova"
        DirectCast(Controllo(f, "iQtaInt"), DevComponents.Editors.IntegerInput).Value = qta
        Dim isbn = Controllo(f, "txtIsbn")
        isbn.Text = Articolo
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(isbn, {New KeyEventArgs(Keys.Return)})
        Attendi(5)
        Dim banco = DirectCast(Controllo(f, "iGridBanco"), iGrid)
        banco.SetCurCell(0, banco.Cols("PrezzoUnitario").Index)
        Assert.True(banco.RequestEditCurCell())
        Tutti(banco).OfType(Of TextBox).First(Function(t) t.Visible).Text = "3"
        banco.CommitEditCurCell()
        DirectCast(Controllo(f, "CmdSalva"), Button).PerformClick()
        Attendi()
    End Sub
End Class
