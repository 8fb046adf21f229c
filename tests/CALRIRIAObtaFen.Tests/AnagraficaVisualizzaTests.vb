Imports System.Reflection
Imports CALRIRIA.ObtaFen

''' <summary>
''' The teachers' form (Frm_Anagrafica_Add) and its class picker (Frm_Add_ClassiDocente) on plain
''' input: a teacher whose stored timetable is short, a new teacher missing his surname whose name
''' and chair match a teacher of another school, a class filter typed for a school with no classes.
''' </summary>
Public Class AnagraficaVisualizzaTests
    Const Anno As Integer = 2031

    ''' <summary>A school (RMIC00001, IC PROVA) in the agency's province and a chair (A1).</summary>
    Private Shared Sub PreparaScuola(ByVal db As String)
        AnagraficheTests.PreparaScuolaEMaterie(db)
        Esegui(db, "INSERT INTO TBL_DOCENTE (Codice, Cognome, Nome, Denominazione, CodFis, CodiceGruppoMaterie, Materia, ISNote, xAlnerel, IdUtente) VALUES ('ROSSI ANNAA1', 'ROSSI', 'ANNA', 'ROSSI ANNA', 'RSSNNA', 'A1', 'MATEMATICA', 0, 0, 1)")
        Esegui(db, "INSERT INTO TBL_DOCENTEMAPPA (Codice_Docenti, CodSede_Scuole, Istituto, codfis_docenti, isScuolaPrincipale) VALUES ('ROSSI ANNAA1', 'RMIC00001', 'IC PROVA', 'RSSNNA', 1)")
    End Sub

    ''' <summary>
    ''' "Modifica" of a teacher whose timetable row holds fewer slots than the form's seven (Monday
    ''' "8@9", Tuesday empty): the form opens with the slots there are, the others empty.
    ''' </summary>
    <Fact>
    Public Sub Docente_OrarioCorto_SiApre()
        Const db As String = "anagrafica_vis"
        Prepara(db, Anno, 951)
        PreparaScuola(db)
        Esegui(db, "INSERT INTO Tbl_DocenteOrari (Codice_Docenti, Lun, Mar, Mer, Gio, Ven, Sab, CodFis) VALUES ('ROSSI ANNAA1', '8@9', '', '1@_@_@_@_@_@_@', '_@_@_@_@_@_@_@', '_@_@_@_@_@_@_@', '_@_@_@_@_@_@_@', 'RSSNNA')")
        Dim orario As String = ""
        FinestreAnagrafiche.Esegui(Sub()
                                       Using f As New Frm_Anagrafica_Add("ROSSI ANNAA1", "RMIC00001")
                                           f.Show()
                                           Attendi()
                                           orario = String.Join("|", {"Txtlun1", "Txtlun2", "Txtlun3", "Txtlun7", "Txtmar1", "Txtmer1"}.Select(Function(n) Controllo(f, n).Text))
                                       End Using
                                   End Sub)
        Assert.Empty(FinestreAnagrafiche.Messaggi)
        Assert.Equal("8|9||||1", orario)
    End Sub

    ''' <summary>
    ''' A new teacher saved without surname whose name and chair match a teacher of another school:
    ''' the alarm lists the missing surname, the form stays open and the existing teacher is left as
    ''' he was.
    ''' </summary>
    <Fact>
    Public Sub Docente_SenzaCognome_OmonimoAltraScuola_Rifiutato()
        Const db As String = "anagrafica_vis_2"
        Prepara(db, Anno, 952)
        PreparaScuola(db)
        Esegui(db, "INSERT INTO SediScolastiche (CodSede, NomeSede, Indirizzo, IdComune, IdProvincia, IdRegione, xSocio) VALUES ('RMIC00002', 'IC DUE', 'VIA SCUOLA 2', 5800, 58, 12, '')")
        Dim aperto As Boolean
        FinestreAnagrafiche.Esegui(Sub()
                                       Dim f As New Frm_Anagrafica_Add()
                                       f.Show()
                                       Attendi()
                                       Controllo(f, "SLE_Presidenza").GetType().GetProperty("EditValue").SetValue(Controllo(f, "SLE_Presidenza"), "RMIC00002")
                                       Controllo(f, "txtNome").Text = "Anna"
                                       Controllo(f, "Text_Denominazione").Text = "ROSSI ANNA"
                                       Controllo(f, "Text_CodiceFiscale").Text = "RSSNNA"
                                       Controllo(f, "SLE_Cattedra").GetType().GetProperty("EditValue").SetValue(Controllo(f, "SLE_Cattedra"), "A1")
                                       DirectCast(Controllo(f, "CmdSalva"), Button).PerformClick()
                                       Attendi()
                                       aperto = Not f.IsDisposed AndAlso f.Visible
                                       If Not f.IsDisposed Then f.Dispose()
                                   End Sub)
        Assert.True(aperto)
        Assert.Contains(FinestreAnagrafiche.Messaggi, Function(m) m.Contains("<b>Cognome</b> Campo obbligatorio"))
        Assert.Equal("ROSSI", Leggi(db, "SELECT Cognome FROM TBL_DOCENTE WHERE Codice = 'ROSSI ANNAA1'").Rows(0)(0))
        Assert.Equal(0, Leggi(db, "SELECT id FROM TBL_DOCENTEMAPPA WHERE CodSede_Scuole = 'RMIC00002'").Rows.Count)
    End Sub

    ''' <summary>
    ''' "Cancella" (confirmed) of a teacher at one of his two schools: the other school keeps him,
    ''' with his record and his timetable.
    ''' </summary>
    <Fact>
    Public Sub Docente_CancellatoDaUnaScuola_TieneOrarioEAltraScuola()
        Const db As String = "anagrafica_vis_4"
        Prepara(db, Anno, 954)
        PreparaScuola(db)
        Esegui(db, "INSERT INTO SediScolastiche (CodSede, NomeSede, Indirizzo, IdComune, IdProvincia, IdRegione, xSocio) VALUES ('RMIC00002', 'IC DUE', 'VIA SCUOLA 2', 5800, 58, 12, '')")
        Esegui(db, "INSERT INTO TBL_DOCENTEMAPPA (Codice_Docenti, CodSede_Scuole, Istituto, codfis_docenti, isScuolaPrincipale) VALUES ('ROSSI ANNAA1', 'RMIC00002', 'IC DUE', 'RSSNNA', 0)")
        Esegui(db, "INSERT INTO Tbl_DocenteOrari (Codice_Docenti, Lun, Mar, Mer, Gio, Ven, Sab, CodFis) VALUES ('ROSSI ANNAA1', '8@_@_@_@_@_@_@', '', '', '', '', '', 'RSSNNA')")
        Dim file As String = System.IO.Path.Combine(Cartella, "XmlFile", "Grid", "GrigliaDocentiistituti.xml")
        System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(file))
        Call New XElement("Campi", {"CodSede_Scuole", "Istituto"}.Select(Function(c) New XElement("Campo", New XElement("Nome", c), New XElement("Colonna", c), New XElement("Mostra", "True")))).Save(file)
        Imposta("ModuleFileGrid", "GrigliaDocentiistituti", file)
        FinestreAnagrafiche.Esegui(Sub()
                                       Using f As New Frm_Anagrafica_Docenti
                                           f.Show()
                                           Attendi()
                                           Dim g = DirectCast(Controllo(f, "uGrigliaDocenti"), CALRIRIA.GRIGLIA.uc.ucGriglia)
                                           g.CurrentGridView.FocusedRowHandle = Enumerable.Range(0, g.GetRowCount).Single(Function(i) g.GetCellValue(i, "CodSede_Scuole").ToString = "RMIC00001")
                                           Dim voce = f.GetType().GetProperty("TCancella", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase).GetValue(f)
                                           DirectCast(voce, DevComponents.DotNetBar.ButtonItem).RaiseClick()
                                           Attendi()
                                       End Using
                                   End Sub)
        Assert.Equal({"RMIC00002"}, Leggi(db, "SELECT CodSede_Scuole FROM TBL_DOCENTEMAPPA WHERE Codice_Docenti = 'ROSSI ANNAA1'").AsEnumerable.Select(Function(r) r(0).ToString).ToArray)
        Assert.Equal(1, Leggi(db, "SELECT Codice FROM TBL_DOCENTE WHERE Codice = 'ROSSI ANNAA1'").Rows.Count)
        Assert.Equal(1, Leggi(db, "SELECT id FROM Tbl_DocenteOrari WHERE CodFis = 'RSSNNA'").Rows.Count)
    End Sub

    ''' <summary>
    ''' The class picker for a school that has no classes: a class typed in its filter leaves the
    ''' empty list as it is.
    ''' </summary>
    <Fact>
    Public Sub ClassiDocente_ScuolaSenzaClassi_FiltroVuoto()
        Prepara("anagrafica_vis_3", Anno, 953)
        Dim righe As Integer = -1
        FinestreAnagrafiche.Esegui(Sub()
                                       Using f As New Frm_Add_ClassiDocente("RMIC00009", "ROSSI ANNA")
                                           f.Show()
                                           Attendi()
                                           Controllo(f, "TxtClasse").Text = "1"
                                           Attendi()
                                           righe = DirectCast(Controllo(f, "IGridMappa"), EvteRio.Windows.iGridLib.iGrid).Rows.Count
                                       End Using
                                   End Sub)
        Assert.Equal(0, righe)
        Assert.Empty(FinestreAnagrafiche.Messaggi)
    End Sub
End Class
