' Builds and resets the filter rows of a per-agent adoption statistics form and produces the
' adoption query behind its printout. Each filter panel holds numbered rows of a combo box or text
' box plus an "Escludi"/"Abbatti" radio group. A per-panel counter holds the highest row number,
' and a new row copies the size and position of the row with that number, placed 22 pixels lower,
' so the counter must always match an existing row. Ripristina_Campi removes every row above 3 and
' sets the counters back to 3. Stampa_Adozioni builds a per-user view and then a filtered second
' view before printing or showing the export group.
Imports DevExpress.XtraSplashScreen

Partial Public Class XfrmStatisticaxAgenti
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Adds one ISBN row by cloning the current last row; pnlISBN must already contain txtISBN and
    ''' rdISBN controls numbered with the current ContatoreISBN, or the size lookups below fail.
    ''' </summary>
    Private Sub CaricaControlloISBN()
        Dim txtISBN1 As New TextBox
        Dim txtISBN As TextBox
        Dim rdIsbn1 As New DevExpress.XtraEditors.RadioGroup
        Dim rdIsbn As DevExpress.XtraEditors.RadioGroup

        txtISBN = CType(pnlISBN.Controls("txtISBN" & ContatoreISBN), TextBox)
        rdIsbn = CType(pnlISBN.Controls("rdISBN" & ContatoreISBN), DevExpress.XtraEditors.RadioGroup)

        ' With ContatoreISBN at 3, the new controls are named txtISBN4 and rdISBN4 and sit 22
        ' pixels below row 3.
        ContatoreISBN = ContatoreISBN + 1
        txtISBN1.Name = "txtISBN" & ContatoreISBN
        txtISBN1.AutoSize = True
        txtISBN1.Parent = pnlISBN
        txtISBN1.Size = New Size(txtISBN.Size.Width, txtISBN.Size.Height)
        txtISBN1.Location = New Point(txtISBN.Location.X, txtISBN.Location.Y + 22)
        pnlISBN.Controls.Add(txtISBN1)

        rdIsbn1.Name = "rdISBN" & ContatoreISBN
        rdIsbn1.AutoSize = True
        ' Setting Parent already places the radio group in pnlISBN's Controls collection, so it
        ' needs no separate Controls.Add.
        rdIsbn1.Parent = pnlISBN
        rdIsbn1.Properties.Appearance.BackColor = Color.Transparent
        rdIsbn1.Properties.Appearance.Options.UseBackColor = True
        rdIsbn1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        rdIsbn1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() _
                                          {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Escludi"), _
                                           New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abbatti")})
        rdIsbn1.Size = New Size(rdIsbn.Size.Width, rdIsbn.Size.Height)
        rdIsbn1.Location = New Point(rdIsbn.Location.X, rdIsbn.Location.Y + 22)

        ' Rows are numbered from 1, so the counter also equals the number of ISBN rows shown.
        lblTotISBN.Text = "N° Filtri: (" & ContatoreISBN & ")"
    End Sub

    Private Function CaricaTipiScuole() As String
        ' The UNION ALL puts a placeholder entry in the same list as the real school types, and
        ' the final ORDER BY sorts the combined result.
        Return "Select '+ Selezionare Tipo Scuola ' as DescTipoScuola union All SELECT DescTipoScuola FROM TipiScuola Order By DescTipoScuola"
    End Function

    Private Function CaricaEditori() As String
        ' The placeholder gets CodEd 0, and real publishers with code 0 are excluded, so a value
        ' of 0 can only mean that no publisher was chosen.
        Return "Select 0 as CodEd,'+ Selezionare Editore ' as Editore union All SELECT Distinct Cast(CodEd as int) as CodEd,Editore FROM Editori where Cast(CodEd as int)<>0 Order By Editore"
    End Function


    Private Function CaricaProvince() As String
        Dim SQL As String

        SQL = "Select 0 as idProvincia,'+ Selezionare Provincia ' as NomeProvincia union All SELECT DISTINCT Province.IDProvincia, Province.NomeProvincia"
        SQL = SQL & " FROM AgenzieProvince INNER JOIN Province ON AgenzieProvince.IdProvincia = Province.IDProvincia"
        ' The agency id is concatenated into the text, which limits the list to provinces linked
        ' to the current agency; the placeholder uses idProvincia 0.
        SQL = SQL & " Where AgenzieProvince.IdAgenzia =" & Agenzia.IdAgenzia

        SQL = SQL & " Order By NomeProvincia"

        Return SQL


    End Function

    Private Function CaricaDisciplina() As String
        Dim SQL As String

        ' Disciplines are taken from the distinct values already present in Adozioni, not from a
        ' separate lookup table.
        SQL = "Select '+ Selezionare Disciplina ' as Disciplina union All SELECT DISTINCT Adozioni.Disciplina"
        SQL = SQL & " FROM Adozioni"

        SQL = SQL & " Order By Disciplina"

        Return SQL
    End Function

    ''' <summary>
    ''' Generic form of CaricaControlloISBN for the combo-based panels. Contatore is ByRef, so the
    ''' caller's counter advances, and NomeCombo and NomeRd are the name prefixes of that panel's
    ''' row controls.
    ''' </summary>
    Private Sub AggiungiControllo(ByRef Contatore As Integer, ByVal NomeCombo As String, ByVal NomeRd As String, ByVal NomePnl As Panel)
        Dim cmbisbn1 As New ComboBox
        Dim lblISBN1 As New Label
        Dim rdIsbn1 As New DevExpress.XtraEditors.RadioGroup
        Dim txtClasse As New TextBox
        Dim cmBisbn As ComboBox
        Dim lblISBN As Label
        Dim rdIsbn As DevExpress.XtraEditors.RadioGroup
        Dim txtISBN As TextBox

        cmBisbn = CType(NomePnl.Controls(NomeCombo & Contatore), ComboBox)
        ' The Classe label and text box exist only in pnlTipoScuola; in other panels these lookups
        ' are not found and stay unused, because the branch below reads them only for
        ' pnlTipoScuola.
        lblISBN = CType(NomePnl.Controls("lblClasse" & Contatore), Label)
        txtISBN = CType(NomePnl.Controls("txtClasse" & Contatore), TextBox)
        rdIsbn = CType(NomePnl.Controls(NomeRd & Contatore), DevExpress.XtraEditors.RadioGroup)

        ' With Contatore 5 and NomeCombo "cmbEditore", this creates cmbEditore6 22 pixels below
        ' cmbEditore5.
        Contatore = Contatore + 1
        cmbisbn1.Name = NomeCombo & Contatore
        cmbisbn1.AutoSize = True
        cmbisbn1.Parent = NomePnl
        cmbisbn1.DropDownStyle = ComboBoxStyle.DropDownList
        cmbisbn1.Size = New Size(cmBisbn.Size.Width, cmBisbn.Size.Height)
        cmbisbn1.Location = New Point(cmBisbn.Location.X, cmBisbn.Location.Y + 22)
        NomePnl.Controls.Add(cmbisbn1)

        ' School-type rows carry an extra Classe label and text box, numbered like the combo so
        ' RemoveControl and Ripristina_Campi can find them by name.
        If NomePnl.Name = "pnlTipoScuola" Then
            lblISBN1.Name = "lblClasse" & Contatore
            lblISBN1.AutoSize = True
            lblISBN1.Text = "Classe"
            lblISBN1.Parent = NomePnl
            lblISBN1.Size = New Size(lblISBN.Size.Width, lblISBN.Size.Height)
            lblISBN1.Location = New Point(lblISBN.Location.X, lblISBN.Location.Y + 22)
            NomePnl.Controls.Add(lblISBN1)

            txtClasse.Name = "txtClasse" & Contatore
            txtClasse.AutoSize = True
            txtClasse.Enabled = True
            txtClasse.Parent = NomePnl
            txtClasse.Size = New Size(txtISBN.Size.Width, txtISBN.Size.Height)
            txtClasse.Location = New Point(txtISBN.Location.X, txtISBN.Location.Y + 22)
            NomePnl.Controls.Add(txtClasse)
        End If
        rdIsbn1.Name = NomeRd & Contatore
        rdIsbn1.AutoSize = True
        rdIsbn1.Parent = NomePnl
        rdIsbn1.Properties.Appearance.BackColor = Color.Transparent
        rdIsbn1.Properties.Appearance.Options.UseBackColor = True
        rdIsbn1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        rdIsbn1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() _
                                          {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Escludi"), _
                                           New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abbatti")})
        rdIsbn1.Size = New Size(rdIsbn.Size.Width, rdIsbn.Size.Height)
        rdIsbn1.Location = New Point(rdIsbn.Location.X, rdIsbn.Location.Y + 22)
        NomePnl.Controls.Add(rdIsbn1)

    End Sub


    Private Sub Ripristina_Campi()


        Dim i As Integer

        ' Counts down from the current counter to 4, so rows 1 to 3 always stay. With
        ' ContatoreEditori at 6, rows 6, 5 and 4 are removed; at 3 the loop does not run.
        For i = ContatoreDisciplina To 4 Step -1
            RemoveControl(i, "txtDis", "cmbDisciplina", "rdTipoDisciplina", "lblDiscipline", pnlDisciplina)
        Next i

        For i = ContatoreEditori To 4 Step -1
            RemoveControl(i, "txtEd", "cmbEditore", "rdEditori", "lblEditori", pnlEditori)
        Next i

        For i = ContatoreProvincia To 4 Step -1
            RemoveControl(i, "txtPro", "cmbProvincia", "rdTipoProvincia", "lblProvincia", pnlProvincia)
        Next i

        For i = ContatoreTipoScuola To 4 Step -1
            RemoveControl(i, "txt", "cmbTipoScuola", "rdTipoScuola", "lblScuola", pnlTipoScuola)
        Next i

        For i = ContatoreISBN To 4 Step -1
            RemoveControlISBN(i)
        Next i

        ' All counters go back to 3 to match the three rows kept in every panel, so the next added
        ' row is numbered 4.
        ContatoreDisciplina = 3
        ContatoreProvincia = 3
        ContatoreEditori = 3
        ContatoreTipoScuola = 3
        ContatoreISBN = 3

        lblTotISBN.Text = "N° Filtri: (" & ContatoreISBN & ")"
        lblTotScuole.Text = "N° Filtri: (" & ContatoreTipoScuola & ")"
        lblTotEditori.Text = "N° Filtri: (" & ContatoreEditori & ")"
        lblTotProvincie.Text = "N° Filtri: (" & ContatoreProvincia & ")"
        lblTotDiscipline.Text = "N° Filtri: (" & ContatoreDisciplina & ")"

        ' Rows 1 to 3 are reset by name: the first entry of each combo and radio group is selected
        ' and the Classe and ISBN texts are cleared.
        For i = 1 To 3
            CType(pnlDisciplina.Controls("cmbDisciplina" & i), ComboBox).SelectedIndex = 0
            CType(pnlEditori.Controls("cmbEditore" & i), ComboBox).SelectedIndex = 0
            CType(pnlProvincia.Controls("cmbProvincia" & i), ComboBox).SelectedIndex = 0
            CType(pnlTipoScuola.Controls("cmbTipoScuola" & i), ComboBox).SelectedIndex = 0
            CType(pnlDisciplina.Controls("rdTipoDisciplina" & i), DevExpress.XtraEditors.RadioGroup).SelectedIndex = 0
            CType(pnlProvincia.Controls("rdTipoProvincia" & i), DevExpress.XtraEditors.RadioGroup).SelectedIndex = 0
            CType(pnlEditori.Controls("rdEditori" & i), DevExpress.XtraEditors.RadioGroup).SelectedIndex = 0
            CType(pnlTipoScuola.Controls("rdTipoScuola" & i), DevExpress.XtraEditors.RadioGroup).SelectedIndex = 0
            CType(pnlTipoScuola.Controls("txtClasse" & i), TextBox).Text = ""
            CType(pnlISBN.Controls("txtISBN" & i), TextBox).Text = ""
            CType(pnlISBN.Controls("rdISBN" & i), DevExpress.XtraEditors.RadioGroup).SelectedIndex = 0
        Next
        ' The remaining print options go back to their first choice or zero, and rdTipoAgente is
        ' left disabled.
        numPercentuale.Value = 0
        numProvvigioneEE.Value = 0
        numProvvigioneMM.Value = 0
        numProvvigioneSU.Value = 0

        rdTrattenuta.SelectedIndex = 0
        rdTipoAgente.SelectedIndex = 0
        rdTipoAgente.Enabled = False
        rdDefiscalizzazione.SelectedIndex = 0
        chkPossesso.Checked = False
    End Sub

    ''' <summary>
    ''' Removes a row's controls by looking up name prefix plus row number; the Classe controls are
    ''' also removed only for pnlTipoScuola, mirroring AggiungiControllo.
    ''' </summary>
    Private Sub RemoveControl(ByVal Contatore As Integer, ByVal NomeText As String, ByVal NomeCombo As String, ByVal NomeRd As String, ByVal NomeLabel As String, ByVal NomePnl As Panel)
        NomePnl.Controls.Remove(CType(NomePnl.Controls(NomeCombo & Contatore), ComboBox))
        NomePnl.Controls.Remove(CType(NomePnl.Controls(NomeRd & Contatore), DevExpress.XtraEditors.RadioGroup))
        If NomePnl.Name = "pnlTipoScuola" Then
            NomePnl.Controls.Remove(CType(NomePnl.Controls("txtClasse" & Contatore), TextBox))
            NomePnl.Controls.Remove(CType(NomePnl.Controls("lblClasse" & Contatore), Label))
        End If
    End Sub

    ''' <summary>
    ''' ISBN rows have a text box instead of a combo, so they need this separate removal routine.
    ''' </summary>
    Private Sub RemoveControlISBN(ByVal Contatore As Integer)
        pnlISBN.Controls.Remove(CType(pnlISBN.Controls("txtISBN" & Contatore), TextBox))
        pnlISBN.Controls.Remove(CType(pnlISBN.Controls("rdISBN" & Contatore), DevExpress.XtraEditors.RadioGroup))
    End Sub

    ''' <summary>
    ''' TipoStampa 2 ends by showing the export group; any other value prints a Crystal report
    ''' chosen by rdTipoStampa1.
    ''' </summary>
    Private Sub Stampa_Adozioni(ByVal TipoStampa As Short)
        Dim SQL As String
        Dim Nome_Report As String
        Dim Filtro As String
        Dim Titolo As String
        Dim records As Long = 0

        'Gestione della stampa delle adozioni generale

        Filtro = ""
        Titolo = ""
        ' The wait form is shown before the long query work and is closed before any message box
        ' appears.
        SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)

        ImpostaprgBar(2)
        '*** Estrazione Adozioni valide ***
        SQL = " Select DISTINCT "
        ' tmpAdozioni holds a table name that is concatenated into every column reference.
        ' DataArrivo is returned as an empty constant column.
        SQL = SQL & "'' AS DataArrivo, ZonaAgenti.IdSubAgente, (isnull(AnagraficaSubAgente.Cognome,'')+ ' '+isnull(AnagraficaSubAgente.Nome,'')) As NomeAgente, " & tmpAdozioni & ".CodScuola, Scuole.NomeScuola, Scuole.Indirizzo, "
        SQL = SQL & " Scuole.Cap, Comuni.Comune, " & tmpAdozioni & ".NOVITA, " & tmpAdozioni & ".Classe, " & tmpAdozioni & ".Sezione, " & tmpAdozioni & ".CodTipoScuola, " & tmpAdozioni & ".CodSperimentazione, "
        SQL = SQL & " " & tmpAdozioni & ".CodSpecializzazione, " & tmpAdozioni & ".CodISBN, " & tmpAdozioni & ".AUTORE, " & tmpAdozioni & ".DEPAR, Editori.EDITORE, " & tmpAdozioni & ".Euro, " & tmpAdozioni & ".Consigliato, " & tmpAdozioni & ".DaAcquistare, "
        SQL = SQL & " " & tmpAdozioni & ".NuovaAdozione, CombinazioniTipoSprSpe.Descrizione, "
        ' Raggruppamento joins class, section, school type, specialisation codes and the
        ' combination's description with dashes, e.g. "1-A-MM-...", giving one grouping key per
        ' class and section.
        SQL = SQL & " " & tmpAdozioni & ".Classe + '-' + " & tmpAdozioni & ".Sezione + '-' + " & tmpAdozioni & ".CodTipoScuola + '-' + " & tmpAdozioni & ".CodSperimentazione + '-' + " & tmpAdozioni & ".CodSpecializzazione + '-' + CombinazioniTipoSprSpe.Descrizione"
        SQL = SQL & " AS Raggruppamento, " & tmpAdozioni & ".Disciplina AS Materia, MappaScuola.Alunni, Province.Provincia, " & tmpAdozioni & ".AnnoAdo, " & tmpAdozioni & ".Tipologia, "
        SQL = SQL & " " & tmpAdozioni & ".DEPAR + '-' + " & tmpAdozioni & ".CodISBN AS RaggStatistico"
        ' When gesSubAgenti is 1, ZonaAgenti is matched on both school and publisher code, so rows
        ' are limited to the publishers assigned to each sub-agent's zone; otherwise only the
        ' school code is matched and Editori is joined to the adoption's CODED.
        If gesSubAgenti = 1 Then
            SQL = SQL & " FROM AnagraficaSubAgente RIGHT OUTER JOIN AgenzieProvince "
            SQL = SQL & " RIGHT OUTER JOIN Scuole "
            SQL = SQL & " INNER JOIN Comuni ON Scuole.IdComune = Comuni.IDComune "
            SQL = SQL & " INNER JOIN MappaScuola ON Scuole.CodScuola = MappaScuola.CodScuola "
            SQL = SQL & " RIGHT OUTER JOIN " & tmpAdozioni
            SQL = SQL & " INNER JOIN Editori "
            SQL = SQL & " INNER JOIN ZonaAgenti ON Editori.CODED = ZonaAgenti.CodEditore ON " & tmpAdozioni & ".CodScuola = ZonaAgenti.CodMeccanografico AND " & tmpAdozioni & ".CODED = ZonaAgenti.CodEditore ON MappaScuola.TipoScuola = " & tmpAdozioni & ".CodTipoScuola AND "
            SQL = SQL & " MappaScuola.CodSpr = " & tmpAdozioni & ".CodSperimentazione AND MappaScuola.CodSpe = " & tmpAdozioni & ".CodSpecializzazione AND "
            SQL = SQL & " MappaScuola.Sezione = " & tmpAdozioni & ".Sezione AND MappaScuola.Classe = " & tmpAdozioni & ".Classe AND "
            SQL = SQL & " MappaScuola.CodScuola = " & tmpAdozioni & ".CodScuola "
            SQL = SQL & " LEFT OUTER JOIN CombinazioniTipoSprSpe ON MappaScuola.TipoScuola = CombinazioniTipoSprSpe.CodTipoSc AND MappaScuola.CodSpr = CombinazioniTipoSprSpe.CodSpr AND "
            SQL = SQL & " MappaScuola.CodSpe = CombinazioniTipoSprSpe.CodSpe ON AgenzieProvince.IdProvincia = Scuole.IdProvincia "
            SQL = SQL & " LEFT OUTER JOIN Province ON Comuni.IDProvincia = Province.IDProvincia ON AnagraficaSubAgente.Id = ZonaAgenti.IdSubAgente"
        Else
            SQL = SQL & " FROM AnagraficaSubAgente RIGHT OUTER JOIN AgenzieProvince RIGHT OUTER JOIN Scuole INNER JOIN Comuni ON Scuole.IdComune = Comuni.IDComune INNER JOIN"
            SQL = SQL & " MappaScuola ON Scuole.CodScuola = MappaScuola.CodScuola RIGHT OUTER JOIN Editori INNER JOIN " & tmpAdozioni & " INNER JOIN"
            SQL = SQL & " ZonaAgenti ON " & tmpAdozioni & ".CodScuola = ZonaAgenti.CodMeccanografico ON Editori.CODED = " & tmpAdozioni & ".CODED ON "
            SQL = SQL & " MappaScuola.TipoScuola = " & tmpAdozioni & ".CodTipoScuola AND MappaScuola.CodSpr = " & tmpAdozioni & ".CodSperimentazione AND "
            SQL = SQL & " MappaScuola.CodSpe = " & tmpAdozioni & ".CodSpecializzazione AND MappaScuola.Sezione = " & tmpAdozioni & ".Sezione AND MappaScuola.Classe = " & tmpAdozioni & ".Classe AND "
            SQL = SQL & " MappaScuola.CodScuola = " & tmpAdozioni & ".CodScuola LEFT OUTER JOIN"
            SQL = SQL & " CombinazioniTipoSprSpe ON MappaScuola.TipoScuola = CombinazioniTipoSprSpe.CodTipoSc AND MappaScuola.CodSpr = CombinazioniTipoSprSpe.CodSpr AND "
            SQL = SQL & " MappaScuola.CodSpe = CombinazioniTipoSprSpe.CodSpe ON AgenzieProvince.IdProvincia = Scuole.IdProvincia LEFT OUTER JOIN"
            SQL = SQL & " Province ON Comuni.IDProvincia = Province.IDProvincia ON AnagraficaSubAgente.Id = ZonaAgenti.IdSubAgente"
        End If

        Titolo = "Stampa Adozioni Generale anno " & AnnoSociale


        ' Each condition ends with " And " so that conditions can be chained; the sub-agent id is
        ' read from the first column of the selected combo row.
        If cmbAgenti.SelectedValue > 0 Then
            Filtro = Filtro + ("ZonaAgenti.IdSubAgente= " & DirectCast(cmbAgenti.SelectedItem, System.Data.DataRowView).Row.ItemArray(0) & " And ")
        End If


        ' This choice adds a PossessoAgenti = 'S' condition and replaces the title.
        If rdTipoAdozione3.Checked Then
            Filtro = Filtro & tmpAdozioni & ".PossessoAgenti='S' And "
            Titolo = "Stampa Adozioni Pervenute anno " & AnnoSociale & " : NON IN POSSESSO "
        End If

        If Trim(Filtro) <> "" Then
            ' Mid cuts the last four characters, removing the trailing "And ". For example,
            ' "ZonaAgenti.IdSubAgente= 7 And " becomes "ZonaAgenti.IdSubAgente= 7 ".
            SQL = SQL & " Where " & Mid(Filtro, 1, Filtro.Length - 4)
        End If


        Cursor = Cursors.WaitCursor
        ' The first view is named with the user id, which keeps each user's views separate;
        ' records is tested after the call to decide whether anything was found.
        CreateView(SQL, "qryStatAdozioniGen_" & Utente.idUtente, records)

        Cursor = Cursors.Default

        SplashScreenManager.CloseForm(False)
        frmInizio.stsProgressBar.PerformStep()

        ' When no rows come back, the progress bar is reset and neither the second view nor the
        ' report is produced.
        If records = 0 Then
            MsgBox("Attenzione!Nessun risultato trovato per la stampa selezionata", MsgBoxStyle.Information, "Messaggio...")
            ImpostaprgBar(0)
            Exit Sub
        End If

        ' Removes CR/LF pairs from the Frontespizio text before it is used.
        Frontespizio = Replace(Frontespizio, vbCrLf, "")

        ' The second stage filters the first view. For "inizio ciclo", elementary types (1E, EE)
        ' keep classes 1 and 4, middle types (1M, MM) keep only class 1, and every other type
        ' keeps classes 1 and 3; so class 3 with MM is dropped while class 3 with another type is
        ' kept.
        If rdTipoAdozione2.Checked Then
            Titolo = "Stampa Adozioni Pervenute anno " & AnnoSociale & " : INIZIO CICLO"
            SQL = "Select * from %1  Where (Classe In ('1','4') And CodTipoScuola in ('1E','EE')) Or (Classe='1' And CodTipoScuola in ('1M','MM')) Or (CodTipoScuola not in ('MM','EE','1E','1M') AND Classe in ('1','3')) "
        ElseIf rdTipoAdozione4.Checked Then
            Titolo = "Stampa Adozioni Pervenute anno " & AnnoSociale & " : NUOVE"
            SQL = "Select * from %1 Where NuovaAdozione='S'"
        Else
            SQL = "Select * from %1 "
        End If

        ' The %1 placeholder is replaced with the user's first view name, so the filter texts
        ' above stay independent of the user.
        SQL = Replace(SQL, "%1", "qryStatAdozioniGen_" & Utente.idUtente)
        Cursor = Cursors.WaitCursor
        CreateView(SQL, "qryStatisticaAdozioni_" & Utente.idUtente, records)

        Cursor = Cursors.Default


        frmInizio.stsProgressBar.PerformStep()

        Nome_Report = "rptStatisticaAgente.rpt"


        SplashScreenManager.CloseForm(False)

        ' In the export case only grpExport is shown and no report is printed here. Otherwise
        ' rdTipoStampa1 picks the report grouped by publisher and agent, and the other choice
        ' picks the one grouped by school and agent.
        If TipoStampa = 2 Then
            grpExport.Visible = True
        Else

            If rdTipoStampa1.Checked Then
                Nome_Report = "rptStatAdoEditoreAgente.rpt"
            Else
                Nome_Report = "rptStatAdoScuolaAgente.rpt"
            End If
            Esegui_Stampa(0, Nome_Report, Titolo)
        End If

        ' The progress bar is reset once the printing or export path has finished.
        ImpostaprgBar(0)

    End Sub


End Class
