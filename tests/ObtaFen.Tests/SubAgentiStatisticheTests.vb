''' <summary>The sub-agent screens and the statistics prints (XfrmSubAgenti, XfrmStatisticaxAgenti, xfrmStatistiche).</summary>
Public Class SubAgentiStatisticheTests
    ''' <summary>
    ''' A new instance is made per test, so each case starts from the prepared archive with the
    ''' program's culture.
    ''' </summary>
    Public Sub New()
        Cultura()
        Prepara()
    End Sub

    ''' <summary>XfrmSubAgenti: after a new sub-agent is saved, the grid's focus is on his row.</summary>
    <Fact>
    Public Sub SubAgenti_Salva_FocusesTheNewSubAgent()
        ' This is set inside the callback and read after Apri returns, so the check runs outside
        ' the form's code.
        Dim focalizzato As String = Nothing
        Try
            Dim r = Apri(Function() Maschere.XfrmSubAgenti,
                     Sub(f)
                         f.btnNuovo.PerformClick()
                         f.txtCognome.Text = "Bruni"
                         f.txtNome.Text = "Carla"
                         f.btnSalva.PerformClick()
                         ' The row is read right after the save, so the test checks where the
                         ' grid's focus was left, not a later refresh.
                         focalizzato = CStr(f.grdVista.GetFocusedDataRow()("Cognome"))
                     End Sub)
            Assert.True("Bruni" = focalizzato, focalizzato & " | " & String.Join(" | ", r.Messaggi))
        Finally
            ' The Finally removes the new sub-agent even when the assertion fails, so later tests
            ' and reruns see the archive unchanged.
            Esegui(GetConnectionString, "DELETE FROM AnagraficaSubAgente WHERE Cognome='Bruni' AND Nome='Carla'")
        End Try
    End Sub

    ''' <summary>
    ''' XfrmStatisticaxAgenti: an agency with no province/publisher rows (AgenzieProvince empty) prints
    ''' the sub-agent's statistics without a reader error.
    ''' </summary>
    <Fact>
    Public Sub StatisticaxAgenti_Stampa_WithoutAgencyProvinces()
        Try
            ' The rows are copied into copia_AgenzieProvince before the table is emptied; the
            ' Finally puts them back and then drops the copy.
            Esegui(GetConnectionString,
                   "SELECT * INTO copia_AgenzieProvince FROM AgenzieProvince",
                   "DELETE FROM AgenzieProvince")
            Dim r = Apri(Function() Maschere.XfrmStatisticaxAgenti,
                         Sub(f)
                             f.cmbAgenti.SelectedValue = 2
                             f.btnStampa.PerformClick()
                         End Sub)
            ' Both conditions are required: the preview must open and no message box may appear at
            ' all.
            Assert.True(r.Finestre.Contains("frmPreview") AndAlso r.Messaggi.Count = 0, String.Join(" | ", r.Messaggi))
        Finally
            Esegui(GetConnectionString,
                   "INSERT INTO AgenzieProvince SELECT * FROM copia_AgenzieProvince",
                   "DROP TABLE copia_AgenzieProvince")
        End Try
    End Sub

    ''' <summary>
    ''' xfrmStatistiche: the date filter picks the schools whose latest protocol is on that day (dates
    ''' are dd/mm/yyyy text: 02/05 comes after 15/04).
    ''' </summary>
    <Fact>
    Public Sub Statistiche_Stampa_FiltersOnTheLatestProtocolDate()
        Dim testo As String = Nothing
        Try
            ' Two protocols are added for the same school. Compared as text, '15/04/2030' sorts
            ' after '02/05/2030' because '1' > '0', yet 02/05 is the later day, and the filter
            ' must match it.
            Esegui(GetConnectionString,
                   "INSERT INTO Protocollo (NumProtocollo, DataProtocollo, CodScuola) VALUES (901, '15/04/2030', 'TOMM000001')",
                   "INSERT INTO Protocollo (NumProtocollo, DataProtocollo, CodScuola) VALUES (902, '02/05/2030', 'TOMM000001')")
            Dim r = Apri(Function() Maschere.XfrmStatistiche,
                         Sub(f)
                             f.cmbDataAdozioni.EditValue = "02/05/2030"
                             Chiama(f, "lstProvincie_Click")
                             f.btnEditoriAdd.PerformClick()
                             f.btnStampa.PerformClick()
                         End Sub, testo)
            ' testo is checked for Nothing first, because a print that never reaches the preview
            ' returns no text.
            Assert.True(testo IsNot Nothing AndAlso testo.Contains("Antologia Prima"), testo & " | " & String.Join(" | ", r.Messaggi))
        Finally
            Esegui(GetConnectionString, "DELETE FROM Protocollo WHERE NumProtocollo IN (901, 902)")
        End Try
    End Sub

    ''' <summary>
    ''' XfrmStatisticaxAgenti: a reduction by two school-type entries and a discipline (the sub-agent's
    ''' saved parameters) reduces only that discipline's rows; another discipline keeps its price.
    ''' </summary>
    <Fact>
    Public Sub StatisticaxAgenti_Stampa_ReducesOnlyTheDisciplineOfTheSchoolTypes()
        ' This is the shared prefix for agent 2. Each row adds TipoFiltro, Prog, Scelta, Classe,
        ' Azione and Abbattimento=50, with zeros for the rest: 'S' rows set Scuola Primaria
        ' classes 2 and 1, and the 'D' row sets the discipline Matematica.
        Const Par As String = "INSERT INTO Parametri_Provvigioni (IdAgente, TipoFiltro, Prog, Scelta, Classe, Azione, Abbattimento, Possesso, ProvvigioneEE, ProvvigioneMM, ProvvigioneSU, Defiscalizzazione, Trattenuta, TipoTrattenuta) VALUES (2, "
        Try
            Esegui(GetConnectionString,
                   "INSERT INTO Adozioni (IdAdozioni, CodTipoScuola, CodScuola, Classe, Sezione, CodISBN, CodMateria, CodEditore, NuovaAdozione, Consigliato, DaAcquistare, Disciplina, AnnoAdo) VALUES (960, 'EE', 'TOEE000002', '1', 'A', '" & Isbn & "', 5, 100, 'S', 'N', 'S', 'Storia', 2030)",
                   Par & "'S', 1, 'Scuola Primaria', '2', 1, 50, 0, 0, 0, 0, 0, 0, 0)",
                   Par & "'S', 2, 'Scuola Primaria', '1', 1, 50, 0, 0, 0, 0, 0, 0, 0)",
                   Par & "'D', 1, 'Matematica', '', 1, 50, 0, 0, 0, 0, 0, 0, 0)")
            Dim r = Apri(Function() Maschere.XfrmStatisticaxAgenti,
                         Sub(f)
                             f.cmbAgenti.SelectedValue = 2
                             f.btnStampa.PerformClick()
                         End Sub)
            ' Euro is read from [1_Adozioni], the table the print job fills, so the check works
            ' after the report has been built.
            Dim euro = Function(id As Integer) CDec(Valore(GetConnectionString, "SELECT Euro FROM [1_Adozioni] WHERE IdAdozioni=" & id))
            ' With a full price of 10.5, the 50 reduction halves adoption 1 to 5.25, while
            ' adoption 960, outside Matematica, keeps 10.5.
            Assert.True(euro(1) = 5.25D AndAlso euro(960) = 10.5D, euro(1) & " " & euro(960) & " | " & String.Join(" | ", r.Messaggi))
        Finally
            Esegui(GetConnectionString, "DELETE FROM Parametri_Provvigioni WHERE IdAgente=2", "DELETE FROM Adozioni WHERE IdAdozioni=960")
        End Try
    End Sub
End Class
