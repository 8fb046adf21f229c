''' <summary>Adoptions, school assignment and changes prints (XfrmAdozioni, XfrmAssociazioneAgenteScuola, XfrmCambi).</summary>
Public Class AdozioniCambiTests
    ''' <summary>
    ''' xUnit creates a new instance for each test, so Cultura and then Prepara run before every
    ''' test in this class.
    ''' </summary>
    Public Sub New()
        Cultura()
        Prepara()
    End Sub

    ''' <summary>XfrmAdozioni: the school-type lookup used after clicking a school leaves the print on that school.</summary>
    <Fact>
    Public Sub Adozioni_StampaDopoLaRicercaDelTipo_PrintsTheClickedSchool()
        Dim testo As String = Nothing
        ' The second lambda receives each modal form the steps open and handles it by its type.
        Dim r = FormRunner.Esegui(Sub(x)
                                      Dim f = Maschere.XfrmAdozioni
                                      f.Show()
                                      x.Proprio(f)
                                      f.txtCodiceScuola.Text = Scuola
                                      f.btnCerca.PerformClick()
                                      ' The first grid row is focused before the click handler
                                      ' runs, so the click works on that school. The type lookup
                                      ' then opens frmGriglia, where the first row is chosen, and
                                      ' the print follows.
                                      f.grdScuole.FocusedRowHandle = 0
                                      Chiama(f, "gridScuole_Click")
                                      Chiama(f, "txtTipoScuola_Click")
                                      f.btnStampaScuola.PerformClick()
                                      f.Close()
                                  End Sub,
                                  Sub(modale)
                                      If TypeOf modale Is frmGriglia Then ScegliPrimaRiga(CType(modale, frmGriglia))
                                      ' Keeps the text of the preview's single TextBox, to be
                                      ' searched after the run.
                                      If TypeOf modale Is frmPreview Then testo = CType(modale, frmPreview).rptViewer.Controls.OfType(Of TextBox)().Single().Text
                                  End Sub)
        ' Proves the school-type lookup really opened its grid before the print.
        Assert.Contains("frmGriglia", r.Finestre)
        Assert.Contains("Aritmetica Uno", testo)
    End Sub

    ''' <summary>XfrmAdozioni grouped by arrival date: the school's latest protocol date, not the highest day number.</summary>
    <Fact>
    Public Sub Adozioni_RaggruppaPerArrivo_ShowsTheLatestProtocolDate()
        Dim date_ As List(Of String) = Nothing
        ' Adds protocol 901 for the same school as protocol 1. Its day number is higher, but its
        ' month is earlier than the date the test expects, so picking the highest day would return
        ' the wrong date.
        Esegui(GetConnectionString, "INSERT INTO Protocollo (NumProtocollo, DataProtocollo, CodScuola, Stampato) SELECT 901, '25/04/2030', CodScuola, Stampato FROM Protocollo WHERE NumProtocollo=1")
        Try
            Apri(Function() Maschere.XfrmAdozioni,
                 Sub(f)
                     f.chkRaggruppamento.Checked = True
                     f.txtCodiceScuola.Text = Scuola
                     f.btnCerca.PerformClick()
                     date_ = Colonna(Righe(f.gridScuole), "DataArrivo")
                 End Sub)
        Finally
            ' Removes the extra protocol even when the steps fail, so other tests see the original
            ' data.
            Esegui(GetConnectionString, "DELETE FROM Protocollo WHERE NumProtocollo=901")
        End Try
        ' A single grouped row is expected, and its date is trimmed before comparing.
        Assert.Equal({"01/05/2030"}, date_.Select(Function(d) d.Trim))
    End Sub

    ''' <summary>
    ''' XfrmAssociazioneAgenteScuola by publisher (gesSubAgenti 1): a primary school given for every primary
    ''' publisher is complete ('C'), though the middle and upper groups have publishers too.
    ''' </summary>
    <Fact>
    Public Sub AssociazioneAgenteScuola_PrimariaCompleta_IsNotPartial()
        Dim stato As String = Nothing
        ' Assigns school TOEE000002 to agent 2 for publisher 100. gesSubAgenti is switched to 1
        ' for this run, and both changes are undone in Finally.
        Esegui(GetConnectionString, "INSERT INTO ZonaAgenti (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('TOEE000002', 2, 100)")
        gesSubAgenti = 1
        Try
            FormRunner.Esegui(Sub(x)
                                  Dim f = Maschere.XfrmAssociazioneAgenteScuola
                                  f.Show()
                                  x.Proprio(f)
                                  f.cmbAgenti.SelectedValue = 2
                                  ' Selecting agent 2 fills the grid. Exactly one row must match
                                  ' the school, and its Editori value is read.
                                  stato = Righe(f.gridScuoleAgente).Select("CodScuola='TOEE000002'").Single()("Editori").ToString
                                  f.Close()
                              End Sub)
        Finally
            gesSubAgenti = 0
            Esegui(GetConnectionString, "DELETE FROM ZonaAgenti WHERE CodMeccanografico='TOEE000002' AND IdSubAgente=2")
        End Try
        Assert.Equal("C", stato)
    End Sub

    ''' <summary>XfrmCambi: an alternative text of a section that also adopts the 100048 subject is cancelled and not printed.</summary>
    <Fact>
    Public Sub Cambi_Stampa_LeavesOutTheCancelledAlternative()
        ' Two subjects, two books and two adoptions for the same school, class 1 and section B.
        ' Book 934 belongs to the alternative subject 100334, and book 948 belongs to 100048.
        Esegui(GetConnectionString,
               "INSERT INTO Materie (COD, SIGLA, PRIORITA, DESCRI) VALUES (100048, 'MAT', '1', 'Matematica Medie')",
               "INSERT INTO Materie (COD, SIGLA, PRIORITA, DESCRI) VALUES (100334, 'ALT', '3', 'Alternativa')",
               "INSERT INTO Libri (CDPAR, AUTORE, DEPAR, CODMAT, CODED, EURO, CodISBN, CODOPE) VALUES (948, 'Neri', 'Numeri', 100048, 100, 10, '9788800000948', '9788800000948')",
               "INSERT INTO Libri (CDPAR, AUTORE, DEPAR, CODMAT, CODED, EURO, CodISBN, CODOPE) VALUES (934, 'Blu', 'Altro Testo', 100334, 100, 10, '9788800000934', '9788800000934')",
               "INSERT INTO Adozioni (IdAdozioni, CodTipoScuola, CodScuola, Classe, Sezione, CodISBN, CodMateria, CodEditore, NuovaAdozione, AnnoAdo) VALUES (948, 'MM', 'TOMM000001', '1', 'B', '9788800000948', 100048, 100, 'S', 2030)",
               "INSERT INTO Adozioni (IdAdozioni, CodTipoScuola, CodScuola, Classe, Sezione, CodISBN, CodMateria, CodEditore, NuovaAdozione, AnnoAdo) VALUES (934, 'MM', 'TOMM000001', '1', 'B', '9788800000934', 100334, 100, 'S', 2030)")
        Dim testo As String = Nothing
        ' Declared outside the Try so the assertions after Finally can use it.
        Dim r As FormRunner
        Try
            r = Apri(Function() Maschere.XfrmCambi,
                     Sub(f)
                         f.txtCodScuola.Text = "TOMM000001"
                         f.btnStampa.PerformClick()
                     End Sub, testo)
        Finally
            ' Deletes adoptions before books and subjects, in the reverse order of the inserts.
            Esegui(GetConnectionString,
                   "DELETE FROM Adozioni WHERE IdAdozioni IN (948, 934)",
                   "DELETE FROM Libri WHERE CDPAR IN (948, 934)",
                   "DELETE FROM Materie WHERE COD IN (100048, 100334)")
        End Try
        ' On failure, the form's messages are shown joined by " | ".
        Assert.True(r.Finestre.Contains("frmPreview"), String.Join(" | ", r.Messaggi))
        ' The 948 ISBN must be printed, and the 934 ISBN of the alternative must not be.
        Assert.Contains("9788800000948", testo)
        Assert.DoesNotContain("9788800000934", testo)
    End Sub

    ''' <summary>XfrmCambi: the school filter confirmed with every option cleared lists every school.</summary>
    <Fact>
    Public Sub Cambi_FiltroVuoto_ListsTheSchools()
        Dim codice As String = Nothing
        Dim r = FormRunner.Esegui(Sub(x)
                                      Dim f = Maschere.XfrmCambi
                                      f.Show()
                                      x.Proprio(f)
                                      ' The handler opens the school filter. The modal callback
                                      ' clears the three options and confirms with OK, and then
                                      ' picks the first row of the grid that follows.
                                      Chiama(f, "txtCodScuola_ButtonClick")
                                      codice = f.txtCodScuola.Text
                                      f.Close()
                                  End Sub,
                                  Sub(modale)
                                      If TypeOf modale Is XfrmFiltraScuole Then
                                          Dim filtro = CType(modale, XfrmFiltraScuole)
                                          filtro.chkXX.Checked = False
                                          filtro.chk1M.Checked = False
                                          filtro.chk1E.Checked = False
                                          modale.DialogResult = DialogResult.OK
                                      End If
                                      If TypeOf modale Is frmGriglia Then ScegliPrimaRiga(CType(modale, frmGriglia))
                                  End Sub)
        Assert.Contains("frmGriglia", r.Finestre)
        ' A non-empty code shows that the empty filter still listed at least one school to choose.
        Assert.NotEqual("", codice)
    End Sub
End Class
