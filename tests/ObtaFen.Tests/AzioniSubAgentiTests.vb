Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Sub-agent actions (frmInizio's sub-Agente ribbon, Azioni).</summary>
Public Class AzioniSubAgentiTests
    Public Sub New()
        Cultura()
        Prepara()
    End Sub

    ''' <summary>XfrmImpZonaAP: the previous year's zones of the checked sub-agent replace this year's; a school gone this year is printed in the log.</summary>
    <Fact>
    Public Sub ImpZonaAP_Importa_CopiesLastYearsZone()
        ' Sub-agent 1 is renamed in the previous year's archive and given two zones. TOEE000003
        ' exists in this year's Scuole; TOEE000099 has no Scuole row here, so it should be printed
        ' in the log.
        Esegui(GetConnectionStringAP,
               "UPDATE AnagraficaSubAgente SET Cognome = 'Gialli', Nome = 'Ugo' WHERE Id = 1",
               "INSERT INTO ZonaAgenti (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('TOEE000003', 1, 100)",
               "INSERT INTO ZonaAgenti (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('TOEE000099', 1, 100)")
        Dim agenti As New List(Of String)
        Dim log As String = Nothing
        ' The log is passed as Apri's ByRef argument, which receives the text frmPreview shows.
        Dim r = Apri(Function() Maschere.XfrmImpZonaAP,
                       Sub(f)
                           f.btnCarica.PerformClick()
                           agenti.AddRange(f.chkListAgenti.Items.Cast(Of Object).Select(Function(o) o.ToString))
                           ' Item 0 is ticked; the assertion below expects it to be the only item.
                           f.chkListAgenti.SetItemChecked(0, True)
                           f.btnImporta.PerformClick()
                       End Sub, log)
        ' Only one sub-agent is listed, and it carries last year's name, Gialli.
        Assert.Single(agenti)
        Assert.Contains("Gialli", agenti(0))
        ' A count of exactly 1 checks that the zone was copied once, with no duplicate.
        Assert.Equal(1, CInt(Valore(GetConnectionString, "SELECT COUNT(*) FROM ZonaAgenti WHERE IdSubAgente=1 AND CodMeccanografico='TOEE000003'")))
        Assert.Contains("TOEE000099", log)
    End Sub

    ''' <summary>XfrmAssociazioneAgenteScuola: the sub-agent's schools are listed when he is chosen, and his zone printed.</summary>
    <Fact>
    Public Sub AssociazioneAgenteScuola_ListsTheAgentsSchools()
        Dim scuole As List(Of String) = Nothing
        Dim zona As String = Nothing
        Dim r = Apri(Function() Maschere.XfrmAssociazioneAgenteScuola,
                       Sub(f)
                           ' Choosing sub-agent 2 should load his zone, which Dati seeds with
                           ' TOEE000001.
                           f.cmbAgenti.SelectedValue = 2
                           scuole = Colonna(Righe(f.gridScuoleAgente), "CodScuola")
                           ' Stampa opens frmPreview, whose text Apri hands back through zona.
                           f.btnStampa.PerformClick()
                       End Sub, zona)
        Assert.Contains(Scuola, scuole)
        Assert.Contains(Scuola, zona)
    End Sub

    ''' <summary>
    ''' XfrmAssociazioneAgenteScuola with sub-agents managed by publisher (gesSubAgenti 1): a school picked from
    ''' the unassigned ones goes to the sub-agent for the publishers ticked in XfrmSelEditori.
    ''' </summary>
    <Fact>
    Public Sub AssociazioneAgenteScuola_AddsTheSchoolForThePickedPublisher()
        Dim editori As New List(Of String)
        ' The publisher-managed mode is a global. The Finally block puts it back to 0 so other
        ' tests run in the other mode.
        gesSubAgenti = 1
        Try
            FormRunner.Esegui(Sub(x)
                                  Dim f = Maschere.XfrmAssociazioneAgenteScuola
                                  f.Show()
                                  x.Proprio(f)
                                  f.cmbAgenti.SelectedValue = 2
                                  ' IndexOf gives the position of TOEE000004 in the table of
                                  ' unassigned schools, and that position is used as the row to
                                  ' select.
                                  Dim riga = Colonna(Righe(f.grid), "CodScuola").IndexOf("TOEE000004")
                                  f.grd.SelectRow(riga)
                                  f.btnAddScuoleNonAssociate.PerformClick()
                                  f.Close()
                              End Sub,
                              Sub(modale)
                                  If TypeOf modale Is XfrmSelEditori Then
                                      Dim sel = CType(modale, XfrmSelEditori)
                                      ' The publisher codes offered are collected. Only publisher
                                      ' 100 is seeded, so the list should be {"100"}.
                                      For i As Integer = 0 To sel.lstEditori.ItemCount - 1
                                          editori.Add(sel.lstEditori.GetItemValue(i).ToString)
                                      Next
                                      ' Seleziona ticks the publishers before the dialog is closed
                                      ' with OK.
                                      sel.btnSeleziona.PerformClick()
                                      sel.DialogResult = DialogResult.OK
                                  End If
                              End Sub)
        Finally
            gesSubAgenti = 0
        End Try
        Assert.Equal({"100"}, editori)
        ' The new zone row must carry the ticked publisher's code, 100.
        Assert.Equal(100, CInt(Valore(GetConnectionString, "SELECT CodEditore FROM ZonaAgenti WHERE IdSubAgente=2 AND CodMeccanografico='TOEE000004'")))
    End Sub

    ''' <summary>XfrmFiltraScuole: the school filter of the association form, confirmed, becomes the active filter.</summary>
    <Fact>
    Public Sub FiltraScuole_SetsTheActiveFilter()
        Dim filtro As String = Nothing
        FormRunner.Esegui(Sub(x)
                              Dim f = Maschere.XfrmAssociazioneAgenteScuola
                              f.Show()
                              x.Proprio(f)
                              f.btnFiltraScuole.PerformClick()
                              filtro = f.lblFiltroAttivo.Text
                              f.Close()
                          End Sub,
                          Sub(modale)
                              If TypeOf modale Is XfrmFiltraScuole Then
                                  ' Only chkXX is ticked. The active-filter label is expected to
                                  ' describe it as 'Escludi Paritarie Sup.'.
                                  CType(modale, XfrmFiltraScuole).chkXX.Checked = True
                                  modale.DialogResult = DialogResult.OK
                              End If
                          End Sub)
        Assert.Contains("Escludi Paritarie Sup.", filtro)
    End Sub

    ''' <summary>XfrmSostituzioneAgente: the old sub-agent's schools pass to the new one.</summary>
    <Fact>
    Public Sub SostituzioneAgente_Salva_MovesTheSchools()
        ' TOEE000009 is not a seeded school, so the query below matches only this zone row of
        ' sub-agent 41.
        Esegui(GetConnectionString, "INSERT INTO ZonaAgenti (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('TOEE000009', 41, 100)")
        Dim r = Apri(Function() Maschere.XfrmSostituzioneAgente,
                       Sub(f)
                           f.txtSubAgente1.Text = "41"
                           f.txtSubAgente2.Text = "42"
                           f.btnSalva.PerformClick()
                       End Sub)
        Assert.Contains("Sostituzione agente eseguito con successo", r.Messaggi)
        ' The row keeps its school and now belongs to sub-agent 42.
        Assert.Equal(42, CInt(Valore(GetConnectionString, "SELECT IdSubAgente FROM ZonaAgenti WHERE CodMeccanografico='TOEE000009'")))
    End Sub

    ''' <summary>XfrmPossesso: the sub-agent's adoptions are listed and the possession flag saved.</summary>
    <Fact>
    Public Sub Possesso_Salva_StoresThePossessionFlag()
        Dim adozioni As List(Of String) = Nothing
        Dim r = Apri(Function() Maschere.XfrmPossesso,
                       Sub(f)
                           f.cmbAgenti.SelectedValue = 2
                           f.btnCarica.PerformClick()
                           Dim t = Righe(f.gridVista)
                           adozioni = Colonna(t, "IdAdozioni")
                           ' If nothing loaded, the action returns early, and the assertion below
                           ' reports the recorded messages.
                           If adozioni.Count = 0 Then Return
                           ' The flag is written straight into the grid's DataTable, not through a
                           ' cell click, before Salva.
                           t.Rows(0)("PossessoAgenti") = "S"
                           f.btnSalva.PerformClick()
                       End Sub)
        Assert.True(adozioni.SequenceEqual({"1"}), String.Join(" | ", r.Messaggi))
        Assert.Equal("S", CStr(Valore(GetConnectionString, "SELECT PossessoAgenti FROM Adozioni WHERE IdAdozioni=1")))
    End Sub

    ''' <summary>XfrmStampaProvvigioni, opened as frmInizio's ribbon opens it (an MDI child): the commission panel saves the sub-agent's parameters.</summary>
    <Fact>
    Public Sub StampaProvvigioni_SavesTheAgentsParameters()
        Try
            FormRunner.Esegui(Sub(x)
                                  ' frmInizio is created in a Using block. Its ribbon handler
                                  ' opens the commission form, which is then reached through the
                                  ' default instance.
                                  Using m As New frmInizio
                                      m.Show()
                                      Chiama(m, "btnPannelloProv_ItemClick")
                                      Dim f = Maschere.XfrmStampaProvvigioni
                                      f.cmbAgente.SelectedValue = 2
                                      ' Index 1 picks the second entry of the first publisher
                                      ' combo.
                                      f.cmbEditore1.SelectedIndex = 1
                                      f.numProvvigioneEE.Value = 7
                                      f.btnStampa.PerformClick()
                                  End Using
                              End Sub)
            ' MAX is used because the save may write several rows for agent 2.
            Assert.Equal(7D, CDec(Valore(GetConnectionString, "SELECT MAX(ProvvigioneEE) FROM Parametri_Provvigioni WHERE IdAgente=2")))
        Finally
            ' The statistics print of the sub-agent reads these parameters: they go with the test.
            Esegui(GetConnectionString, "DELETE FROM Parametri_Provvigioni WHERE IdAgente=2")
        End Try
    End Sub

    ''' <summary>
    ''' XfrmStampaProvvigioni: a save whose insert fails (a class of two characters, the column holds
    ''' one) keeps the agent's saved parameters. The stand-in does not check text lengths, so a check
    ''' on the column holds it to one character, as SQL Server's nvarchar(1) does.
    ''' </summary>
    <Fact>
    Public Sub StampaProvvigioni_InsertThatFails_KeepsTheSavedParameters()
        ' The check limits Classe to one character. The saved row of agent 2, with Classe '1', is
        ' what the failed save must keep.
        Esegui(GetConnectionString, "ALTER TABLE Parametri_Provvigioni ADD CHECK (LEN(Classe) <= 1)",
               "INSERT INTO Parametri_Provvigioni (IdAgente, TipoFiltro, Prog, Scelta, Classe, Azione, Abbattimento, Possesso, ProvvigioneEE, ProvvigioneMM, ProvvigioneSU, Defiscalizzazione, Trattenuta, TipoTrattenuta) VALUES (2, 'S', 1, 'Scuola Primaria', '1', 0, 0, 0, 5, 5, 5, 0, 0, 0)")
        Try
            Dim r = FormRunner.Esegui(Sub(x)
                                          Using m As New frmInizio
                                              m.Show()
                                              Chiama(m, "btnPannelloProv_ItemClick")
                                              Dim f = Maschere.XfrmStampaProvvigioni
                                              f.cmbAgente.SelectedValue = 2
                                              ' '1A' has two characters, so the check makes the
                                              ' insert fail.
                                              f.txtClasse1.Text = "1A"
                                              f.btnStampa.PerformClick()
                                          End Using
                                      End Sub)
            ' The earlier row is still there: the failed save did not remove the saved parameters.
            Assert.Equal("1", Convert.ToString(Valore(GetConnectionString, "SELECT MAX(Classe) FROM Parametri_Provvigioni WHERE IdAgente=2 AND TipoFiltro='S'")))
            ' No success message may appear after the failed insert.
            Assert.DoesNotContain("Salvataggio avvenuto con successo.", r.Messaggi)
        Finally
            Esegui(GetConnectionString, "DELETE FROM Parametri_Provvigioni WHERE IdAgente=2")
        End Try
    End Sub
End Class
