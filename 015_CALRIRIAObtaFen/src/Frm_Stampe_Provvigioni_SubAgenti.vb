' Builds and previews a commission report for one sub-agent, or for every sub-agent with a zone,
' from adoption data held in shared cached tables. The constructor picks the sub-agent, and a
' logged-in sub-agent always replaces the passed arguments. Load fills and locks the fields. Shown
' loads the caches and closes the form when no sub-agent has a zone. The print button runs
' avviaStampa, which turns the options into a DataView filter expression, copies the matching
' adoptions, fills the extra columns row by row and opens the preview. Many steps rewrite
' RowFilter on shared views, so later reads depend on the filter left by the step before. Option
' Compare Text makes the string "=" and Select Case comparisons here case-insensitive, but not
' String.Contains.
Option Compare Text
Option Explicit On
Imports CALRIRIA.DATABASE.Mapping
Imports CALRIRIA.COSTANTI
Imports CALRIRIA.STRUTTURE

Public Class Frm_Stampe_Provvigioni_SubAgenti

#Region "!!!!!!!!!!!! DICHIARAZIONI !!!!!!!!!!!!"
  ''' <summary>
  ''' Guard flag, True until Shown finishes loading and raised again around programmatic edits of
  ''' the sub-agent text boxes. While it is True, TxtAgenzia_TextChanged returns at once, so those
  ''' edits do not open the search grid. It is declared As Object, so the "= True" tests are
  ''' late-bound.
  ''' </summary>
  Private _InLoading As Object = True
  ''' <summary>
  ''' Sub-agent code chosen at construction and used by Load to prefill the code box. avviaStampa
  ''' overwrites it with the code box text when that text is not empty.
  ''' </summary>
  Private _CodSubAgente As String = ""
  Private _DenominaizoneSubAgente As String = ""
  ''' <summary>
  ''' Selects the report layout. OPZ_PROV_SCUOLA switches it between the two values, and
  ''' CmdStampElenco_Click passes it to avviaStampa.
  ''' </summary>
  Private _GruppoStampaSelezionato As String = "GRUPPO_EDITORE"
#End Region

#Region "!!!!!!!!!!!! COSTRUTTORE FORM !!!!!!!!!!!!"
  ''' <summary>
  ''' Arguments are trimmed, so a Nothing argument throws when the connected user is not a
  ''' sub-agent.
  ''' </summary>
  Public Sub New(ByVal iCodAgente As String, ByVal iDenominaizoneAgente As String)
    ' Chiamata richiesta da Progettazione Windows Form.
    Me.InitializeComponent()
    ' A logged-in sub-agent always prints for itself: its login id and name replace whatever the
    ' caller passed.
    If STRUTTURE.Utente.UtenteConnesso.isSubAgente = True Then
      Me._CodSubAgente = STRUTTURE.Utente.UtenteConnesso.IdLogin
      Me._DenominaizoneSubAgente = STRUTTURE.Utente.UtenteConnesso.Denominazione
    Else
      Me._CodSubAgente = iCodAgente.Trim
      Me._DenominaizoneSubAgente = iDenominaizoneAgente.Trim
    End If

    ' Aggiungere tutte le inizzializzazioni dopo la chiamata a InitializeComponent().

  End Sub
#End Region

#Region "!!!!!!!!!!!! GESTIONE EVENTI TASTIERA E PULSANTI !!!!!!!!!!!"

  Private Sub Frm_Stampe_Provvigioni_SubAgenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' A preselected code prefills the fields and enables printing at once. With no code the fields
    ' are blanked and printing stays off until a sub-agent is picked from the search grid.
    If Me._CodSubAgente.Trim.Length > 0 Then
      Me.txtCodSubAgenzia.Text = Me._CodSubAgente
      Me.TxtSubAgenzia.Text = Me._DenominaizoneSubAgente
      Me.CmdStampElenco.Enabled = True

      ' Locks both fields, hides their custom buttons and hides the all-sub-agents box, so a
      ' sub-agent user cannot widen the report to other sub-agents.
      If STRUTTURE.Utente.UtenteConnesso.isSubAgente = True Then
        Me.txtCodSubAgenzia.ReadOnly = True
        Me.TxtSubAgenzia.ReadOnly = True
        Me.TxtSubAgenzia.ButtonCustom.Visible = False
        Me.TxtSubAgenzia.ButtonCustom2.Visible = False
        Me.CK_SELEZIONA_TUTTI_Isubagenti.Visible = False
      End If
    Else
      Me.CmdStampElenco.Enabled = False
      Me.txtCodSubAgenzia.Text = ""
      Me.TxtSubAgenzia.Text = ""
    End If
  End Sub

  ''' <summary>
  ''' Shows the progress label first and calls DoEvents so the form repaints before the blocking
  ''' loads below. The order matters: commissions, then the zone list for the global year, then the
  ''' sub-agents with a zone, which the emptiness check reads.
  ''' </summary>
  Private Sub Frm_Stampe_Provvigioni_SubAgenti_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
    Me.ProgressBar_Caricamento.Value = 0
    Me.ProgressBar_Caricamento.Visible = True
    Me.LabelXWait.Visible = True
    Me.LabelXWait.Text = "Caricamento Dati in Corso"
    System.Windows.Forms.Application.DoEvents()

    'Carico la riabbattimento del agente selezionato qualora fosse stato cambiato
    CARICAMENTODATI.SubAgenti.CaricaProvvigioni()

    'CARICO STANDBY LO ZONARIO
    CARICAMENTODATI.Zonario.CaricaDatiTutti(XmlConfig.ConnectionString.AnnoSocialeGlobale)


    'Carico i Sub Agenti Con Zonario
    CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenticonZonario(True)

    ' Without any sub-agent with a zone the form has nothing to print, so the user is told, the
    ' form closes and the rest of the loading is skipped.
    If InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario Is Nothing OrElse _
        InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario.Rows.Count = 0 _
        Then
      MessageBox.Show("ATTENZIONE !!!Non esiste nessun Agente Con zonario." + vbCrLf + _
                      "Inserire Almeno uno Zonario per un Agente per accedere a questa Funzionalita", _
                      "attenzione", _
                      MessageBoxButtons.OK, _
                      MessageBoxIcon.Information)
      Me.Dispose()
      Me.Close()
      Exit Sub
    End If


    ' Loads the publishers only when no cached view exists yet, then works on a detached copy so
    ' later filters do not touch the shared view.
    If InfoDataTable.DATI.Editori._DwElencoEditori Is Nothing Then
      CARICAMENTODATI.Editori.CaricaEditori()
    End If
    Me._DtEditoriAdozionali = InfoDataTable.DATI.Editori._DwElencoEditori.ToTable

    'Carica Province totali
    Me._DwProvinceCompletoSwap = InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceCompleto.AsDataView
    ' Joins the CodEd of every row of the full province view into an unquoted IN list. For rows 12
    ' and 40 the text grows to " CODED in (12,40," and the Substring drops the last comma. With no
    ' rows the filter stays empty and the next view keeps every publisher.
    Dim iCoded As String = ""
    If _DwProvinceCompletoSwap.Count > 0 Then
      iCoded = " CODED in ("
      For I As Integer = 0 To Me._DwProvinceCompletoSwap.Count - 1
        iCoded += Me._DwProvinceCompletoSwap(I)("CodEd") & ","
      Next
      iCoded = iCoded.Substring(0, iCoded.Length - 1) + ")"
    End If


    ' Publisher view limited to the province publishers and sorted by name.
    Me._DwEditoriAdozionali = New DataView(Me._DtEditoriAdozionali, iCoded, "EDITORE", DataViewRowState.CurrentRows)
    ' The school map view is the source of pupil counts in avviaStampa, and a table copy is kept
    ' beside it.
    Me._DwMappaScuolaSwap = InfoDataTable.DATI.MappaScuola._DtMappaScuola.AsDataView
    Me._DtMappaScuolaSwap = Me._DwMappaScuolaSwap.ToTable
    Me.ProgressBar_Caricamento.Value = 0
    Me.ProgressBar_Caricamento.Visible = False
    Me.LabelXWait.Visible = False
    System.Windows.Forms.Application.DoEvents()
    ' Cleared only here, after all loads, so text-change events raised while the form was opening
    ' never open the search grid.
    Me._InLoading = False
  End Sub

  ''' <summary>
  ''' Runs the whole report: it checks that commission rules exist, builds the filter expression,
  ''' copies the matching adoptions, computes per-row values and shows the preview. Every early exit
  ''' shows a message and leaves the shared views with whatever RowFilter they last received.
  ''' </summary>
  Private Sub avviaStampa(ByVal iGruppoStampa As String)
    Dim iTitoloStampa As String = ""
    Dim iReportToRun As String = ""
    ' With a code typed, the parameters view is limited to that agent. With none the filter stays
    ' blank and any rule row is enough. An empty result stops before the progress bar is shown.
    InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.RowFilter = ""
    If String.IsNullOrEmpty(Me.txtCodSubAgenzia.Text) = False Then
      InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.RowFilter = " idAgente=" + Me.txtCodSubAgenzia.Text
    End If
    If InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.Count = 0 Then
      MessageBox.Show("Non sono state riscontrate Provvigioni per l'agente" + Me.TxtSubAgenzia.Text, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
      Exit Sub
    End If

    Dim iTextWait As String = "Caricamento Dati Stampa Elenco Editore"
    iTextWait += " in Corso"
    Me.ProgressBar_Caricamento.Value = 0
    Me.ProgressBar_Caricamento.Visible = True
    Me.LabelXWait.Visible = True
    Me.LabelXWait.Text = iTextWait
    System.Windows.Forms.Application.DoEvents()

    ' Maps the layout value to a title prefix and a report name. Any other value leaves both
    ' empty.
    Select Case iGruppoStampa
      Case "GRUPPO_EDITORE"
        iTitoloStampa = "RIEPILOGO PROVVIGIONI PER EDITORE  : "
        iReportToRun = "Stampa_Provigioni_Agente_PerEditore"
      Case "GRUPPO_SCUOLA_VALORIZZATA"
        iTitoloStampa = "RIEPILOGO PROVVIGIONI PER SCUOLA  : "
        iReportToRun = "Stampa_Provigioni_Agente_PerScuola"
    End Select

    ' The checks run in sequence, so when several options are checked the last one checked wins.
    ' With none checked the title stays empty, but the exclude-suggested suffix can still be
    ' appended.
    Dim iTipoStampa As String = ""
    If OPZ_TIPO_ADO_TUTTI.Checked = True Then
      iTipoStampa = iTitoloStampa + " TUTTI"
    End If
    If OPZ_TIPO_ADO_INZIOCICLO.Checked = True Then
      iTipoStampa = iTitoloStampa + " INIZIO CICLO"
    End If
    If OPZ_TIPO_ADO_NONINPOSSESSO.Checked = True Then
      iTipoStampa = iTitoloStampa + " NON IN POSSESSO "
    End If
    If OPZ_TIPO_ADO_NUOVA.Checked = True Then
      iTipoStampa = iTitoloStampa + " NUOVA ADOZIONE "
    End If
    If CK_ESCLUDICONSIGLIATI.Checked = True Then
      iTipoStampa += " (ESCLUSI CONSIGLIATI)"
    End If

    'Creazione Filtro Query 
    Dim iSQL As String = " selezionato=1  "
    ' iCoded collects the publisher codes of this agent's "E" rules. Those publishers are removed
    ' from the adoptions through "not CodEd in".
    Dim iCoded As String = ""
    InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.RowFilter = ""
    ' Rebuilds the parameters filter from scratch: type "E" rules, further limited to the typed
    ' agent code when there is one.
    Dim iRowFilter As String = "TIPOFILTRO='E'"
    If String.IsNullOrEmpty(Me.txtCodSubAgenzia.Text) = False Then
      _CodSubAgente = Me.txtCodSubAgenzia.Text
      iRowFilter += " and IdAgente=" + Me.txtCodSubAgenzia.Text
    End If
    InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.RowFilter = iRowFilter
    Dim iDtEditoriEsclusi As DataTable = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.ToTable
    If iDtEditoriEsclusi IsNot Nothing AndAlso iDtEditoriEsclusi.Rows.Count > 0 Then
      For I As Integer = 0 To iDtEditoriEsclusi.Rows.Count - 1
        Dim iScelta As String = iDtEditoriEsclusi.Rows(I)("scelta").ToString
        ' Wrapping in commas keeps duplicates out. With iCoded "5,7," and scelta "7", ",5,7,"
        ' contains ",7,", so 7 is not added again, while scelta "57" would still be added.
        If ("," + iCoded).Contains("," + iScelta + ",") = False Then
          iCoded += iScelta + ","
        End If
      Next
    End If
    If iCoded.Trim.Length > 0 Then
      ' Drops the trailing comma, turning "5,7," into "5,7", which gives " and not CodEd in
      ' (5,7)".
      iCoded = iCoded.Substring(0, iCoded.Trim.Length - 1)
      iSQL += " and not CodEd in (" + iCoded + ")"
    End If

    ' When the company setting is 1, the zone codes come from a database query for the typed code.
    ' Otherwise they come from the cached zone view.
    If InfoAzienda._DatiAziendali.GestioneAgenti = 1 Then
      Dim iZonario As New DATABASE.Mapping.DATI.TBL.TBL_ZonaAgenti

      Dim iCodAge As Integer = -1
      If Not String.IsNullOrEmpty(Me.txtCodSubAgenzia.Text) Then
        iCodAge = Me.txtCodSubAgenzia.Text
      End If
      ' The shared error string is cleared first so that only an error from this call stops the
      ' report. A Nothing table also stops it.
      Errori._GenericError = ""
      Dim iDTCodici As DataTable = iZonario._GetCodiciMeccanograficiCOncatCodEd(Me.txtCodSubAgenzia.Text, Errori._GenericError)
      If Errori._GenericError.Trim.Length > 0 OrElse iDTCodici Is Nothing Then
        Me.ProgressBar_Caricamento.Visible = False
        Me.LabelXWait.Visible = False
        MessageBox.Show(Errori._GenericError, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Sub
      End If
      ' Builds a quoted list such as 'A1','B2' for CodicexZonario. When the query returns no rows,
      ' no zone condition is added and the filter does not restrict by zone.
      Dim CodiciZonari As String = ""
      For I As Integer = 0 To iDTCodici.Rows.Count - 1
        CodiciZonari &= "'" & iDTCodici.Rows(I)("codiceZonario") & "',"
      Next
      If Not String.IsNullOrEmpty(CodiciZonari) Then
        CodiciZonari = CodiciZonari.Substring(0, CodiciZonari.Trim.Length - 1)
        iSQL += " and  " + "CodicexZonario in (" + CodiciZonari + ")"
      End If
    Else
      ' Without the all-sub-agents box the zone view is limited to the typed sub-agent. With it
      ' checked, every zone row contributes its school code.
      InfoDataTable.DATI.Zonario._DwZonario.RowFilter = ""
      If Me.CK_SELEZIONA_TUTTI_Isubagenti.Checked = False Then
        InfoDataTable.DATI.Zonario._DwZonario.RowFilter = " idSubagente=" + Me.txtCodSubAgenzia.Text
      End If

      ' Quoted school codes are joined the same way as the zone codes. The zone view filter is
      ' reset only when at least one code was found.
      Dim iCodiciMecc As String = ""
      For I As Integer = 0 To InfoDataTable.DATI.Zonario._DwZonario.Count - 1
        iCodiciMecc += "'" + InfoDataTable.DATI.Zonario._DwZonario(I)("CODmeccanografico").ToString() + "',"
      Next
      If Not String.IsNullOrEmpty(iCodiciMecc) Then
        iCodiciMecc = iCodiciMecc.Substring(0, iCodiciMecc.Trim.Length - 1)
        InfoDataTable.DATI.Zonario._DwZonario.RowFilter = ""
        iSQL += " and CodScuola in (" + iCodiciMecc + ")"
      End If
    End If

    'Filtra La Tipologia Adozioni
    iSQL += Me.DeterminaSubFilter()
    ' The previous run's view is dropped. The statistics table is loaded only if no cache exists,
    ' and a fresh view is built with the combined filter, sorted by school, class and section.
    If Not Me._DwAdozioniLibriSwap Is Nothing AndAlso Me._DwAdozioniLibriSwap.Count > 0 Then
      Me._DwAdozioniLibriSwap = Nothing
    End If
    If InfoDataTable.DATI.Adozioni._DtAdozioniLibriStatisiche Is Nothing Then
      CARICAMENTODATI.Adozioni.CaricaAdozioniStampesStatistiche()
    End If
    Me._DwAdozioniLibriSwap = New DataView(InfoDataTable.DATI.Adozioni._DtAdozioniLibriStatisiche, _
                                           iSQL, _
                                           "CodScuola,Classe,Sezione", DataViewRowState.CurrentRows)
    ' No matching adoptions: the progress is hidden and the user is told which agent and print
    ' option gave no rows, before any columns are added.
    If Me._DwAdozioniLibriSwap Is Nothing OrElse Me._DwAdozioniLibriSwap.Count = 0 Then
      Me.ProgressBar_Caricamento.Visible = False
      Me.LabelXWait.Visible = False
      Me.LabelXWait.Text = "Caricamento dati in corso..."
      System.Windows.Forms.Application.DoEvents()

      CalririaMessageBox.ShowInformazione("Attenzione", "Nessuna Adozione Rilevata per l'agente <b>" + TxtSubAgenzia.Text + "</b> per la stampa <b>" + iTipoStampa + "</b>")
      Exit Sub
    End If

    Me.LabelXWait.Text = "Configurazione Colonne Aggiuntive"
    System.Windows.Forms.Application.DoEvents()
    ' ToTable gives a detached copy, so the columns added next and the values written into them
    ' never reach the shared statistics table.
    Dim iDtStampa As DataTable = Me._DwAdozioniLibriSwap.ToTable

    ' Must run before the row loop, which writes into these columns. Each run works on a new copy,
    ' so the columns are never added twice to the same table.
    Me.AggiungiColonneEditore(iDtStampa)

    'Carica Mappa Scuola
    Me._DwMappaScuolaSwap.RowFilter = ""
    ' Pupil counts keyed by the trimmed school, class, section and the two CodSpr/CodSpe codes
    ' joined without separators. When the map repeats a key, only the first row's Alunni is kept,
    ' which also avoids Hashtable.Add throwing on a duplicate key.
    Dim iKeyAlunni As Hashtable = New Hashtable
    For I As Integer = 0 To Me._DwMappaScuolaSwap.Count - 1
      Dim iKey As String = Me._DwMappaScuolaSwap(I)("CodScuola").ToString.Trim + _
                           Me._DwMappaScuolaSwap(I)("Classe").ToString.Trim + _
                           Me._DwMappaScuolaSwap(I)("Sezione").ToString.Trim + _
                           Me._DwMappaScuolaSwap(I)("CodSpr").ToString.Trim + _
                           Me._DwMappaScuolaSwap(I)("CodSpe").ToString.Trim
      Dim iAdd As Boolean = False
      If iKeyAlunni.Count = 0 Then
        iAdd = True
      Else
        If iKeyAlunni.ContainsKey(iKey) = True Then
          iAdd = False
        Else
          iAdd = True
        End If
      End If
      If iAdd = True Then
        iKeyAlunni.Add(Me._DwMappaScuolaSwap(I)("CodScuola").ToString.Trim + _
                       Me._DwMappaScuolaSwap(I)("Classe").ToString.Trim + _
                       Me._DwMappaScuolaSwap(I)("Sezione").ToString.Trim + _
                       Me._DwMappaScuolaSwap(I)("CodSpr").ToString.Trim + _
                       Me._DwMappaScuolaSwap(I)("CodSpe").ToString.Trim, _
                       Me._DwMappaScuolaSwap(I)("Alunni"))
      End If

    Next
    For I As Integer = 0 To iDtStampa.Rows.Count - 1
      ' The adoption key is built from CodSperimentazione and CodSpecializzazione in the same
      ' order, so it matches the map key built from CodSpr and CodSpe.
      Dim iKeyRow As String = iDtStampa.Rows(I)("codScuola").ToString.Trim + _
              iDtStampa.Rows(I)("classe").ToString.Trim + _
              iDtStampa.Rows(I)("sezione").ToString.Trim + _
              iDtStampa.Rows(I)("CodSperimentazione").ToString.Trim + _
              iDtStampa.Rows(I)("CodSpecializzazione").ToString.Trim

      ' Company name, year and version are repeated on every row so the report can print them from
      ' any row.
      iDtStampa.Rows(I)("RagioneSociale") = InfoAzienda._DatiAziendali.RagSoc
      iDtStampa.Rows(I)("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale
      iDtStampa.Rows(I)("VersioneProgramma") = InfoUtente.Version

      ' Picks the parameter row set for this adoption row. The filter left here is also what the
      ' rule loop and every later Item(0) read for the same row. Item(0) throws if the filter
      ' matches nothing.
      STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.RowFilter = ""
      If Me.CK_SELEZIONA_TUTTI_Isubagenti.Checked = False Then
        STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.RowFilter = "idAgente=" + txtCodSubAgenzia.Text
        iDtStampa.Rows(I)("Agente") = Me.TxtSubAgenzia.Text
        iDtStampa.Rows(I)("Abbattimento") = STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.Item(0)("Abbattimento")
      Else
        'DELEZIONA IL SUBAGENTE 
        'CERCA ATTRAVERSO IL CODICE DELLA SCUOLA QUALE AGENTE E' MAPPATO
        STRUTTURE.InfoDataTable.DATI.Zonario._DwZonario.RowFilter = ""
        STRUTTURE.InfoDataTable.DATI.Zonario._DwZonario.RowFilter = "CodMeccanografico='" & iDtStampa.Rows(I)("CodScuola") & "'"
        STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.RowFilter = "idAgente=" & STRUTTURE.InfoDataTable.DATI.Zonario._DwZonario(0)("idsubagente")

        STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DwSubAgenticonZonario.RowFilter = ""
        STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DwSubAgenticonZonario.RowFilter = "id=" & STRUTTURE.InfoDataTable.DATI.Zonario._DwZonario(0)("idsubagente")
        iDtStampa.Rows(I)("Agente") = STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DwSubAgenticonZonario(0)("denominazione").ToString
        iDtStampa.Rows(I)("Abbattimento") = STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.Item(0)("Abbattimento")
      End If

      ' Company rate times the first parameter row's Trattenuta; for example a rate of 8 with
      ' Trattenuta 0.5 stores 4.
      iDtStampa.Rows(I)("AliquotaEnasarco") = InfoAzienda._DatiAziendali.AliquotaEna * STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.Item(0)("Trattenuta")

      ' Every checked option writes the same prebuilt text. With none checked the column stays
      ' DBNull.
      If OPZ_TIPO_ADO_TUTTI.Checked = True Then
        iDtStampa.Rows(I)("TipoStampa") = iTipoStampa
      End If
      If OPZ_TIPO_ADO_INZIOCICLO.Checked = True Then
        iDtStampa.Rows(I)("TipoStampa") = iTipoStampa
      End If
      If OPZ_TIPO_ADO_NONINPOSSESSO.Checked = True Then
        iDtStampa.Rows(I)("TipoStampa") = iTipoStampa
      End If
      If OPZ_TIPO_ADO_NUOVA.Checked = True Then
        iDtStampa.Rows(I)("TipoStampa") = iTipoStampa
      End If


      If iKeyAlunni.ContainsKey(iKeyRow) = True Then
        iDtStampa.Rows(I)("NumAlunni") = CInt(iKeyAlunni.Item(iKeyRow).ToString)
      Else
        iDtStampa.Rows(I)("NumAlunni") = 0
      End If
      'ORA CHE I DATI SONO STATI INSERITI 
      '-- PROCURA IL VALORE DELLE AZIONI PER CIASCUN VALORE DI RIGA 
      iDtStampa.Rows(I)("azione") = 1
      ' Default with azione 1: 25 pupils at a price of 12.50 give 312.5. The matching rules below
      ' may change both values.
      iDtStampa.Rows(I)("valoreAzione") = iDtStampa.Rows(I)("NumAlunni") * iDtStampa.Rows(I)("euro")
      'PROCURA IL VALORE DELLE PROVVIGIONI 
      For J As Integer = 0 To InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.Count - 1
        ' Every rule row for this agent is tried in view order. A rule that matches overwrites
        ' azione and valoreAzione, so when several match, the last one wins.
        Dim iTipoFiltro As String = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("TipoFiltro").ToString.Trim.ToUpper
        Select Case iTipoFiltro
          Case "I"
            'SE ME ClASSE E' LA STRINGA VUOTA VUOL DIRE CHE E' 
            'UNA REGOLA RIFERITA SOLO ALL'EDITORE E NON UN REGOLA CHE 
            'INTERESSAVA ANCHE UNA CLASSE 
            'DEVE PERTANTO SCATTARE LA REGOLA SOLO SE LA CLASSE 
            'DELL'ELEMENTO IN ESAME E' VUOTO 
            If iDtStampa.Rows(I)("isbn") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("scelta") Then
              If InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("Classe").ToString.Trim.Length = 0 Then
                iDtStampa.Rows(I)("azione") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("azione")
                iDtStampa.Rows(I)("valoreAzione") = iDtStampa.Rows(I)("NumAlunni") * iDtStampa.Rows(I)("euro") * iDtStampa.Rows(I)("azione")
              Else
                ' Class-specific rule: with azione 2, 25 pupils at 12.50 give 25 × 12.50 × 2 =
                ' 625.
                If iDtStampa.Rows(I)("Classe") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("Classe") Then
                  iDtStampa.Rows(I)("azione") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("azione")
                  iDtStampa.Rows(I)("valoreAzione") = iDtStampa.Rows(I)("NumAlunni") * iDtStampa.Rows(I)("euro") * iDtStampa.Rows(I)("azione")
                End If
              End If
            End If
          ' Subject rule, with the same class handling as the ISBN case.
          Case "D"
            If iDtStampa.Rows(I)("MATERIA") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("scelta") Then
              If InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("Classe").ToString.Trim.Length = 0 Then
                iDtStampa.Rows(I)("azione") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("azione")
                iDtStampa.Rows(I)("valoreAzione") = iDtStampa.Rows(I)("NumAlunni") * iDtStampa.Rows(I)("euro") * iDtStampa.Rows(I)("azione")
              Else
                If iDtStampa.Rows(I)("Classe") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("Classe") Then
                  iDtStampa.Rows(I)("azione") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("azione")
                  iDtStampa.Rows(I)("valoreAzione") = iDtStampa.Rows(I)("NumAlunni") * iDtStampa.Rows(I)("euro") * iDtStampa.Rows(I)("azione")
                End If
              End If
            End If
          ' Province rule, with the same class handling.
          Case "P"
            If iDtStampa.Rows(I)("provincia") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("scelta") Then
              If InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("Classe").ToString.Trim.Length = 0 Then
                iDtStampa.Rows(I)("azione") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("azione")
                iDtStampa.Rows(I)("valoreAzione") = iDtStampa.Rows(I)("NumAlunni") * iDtStampa.Rows(I)("euro") * iDtStampa.Rows(I)("azione")
              Else
                If iDtStampa.Rows(I)("Classe") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("Classe") Then
                  iDtStampa.Rows(I)("azione") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("azione")
                  iDtStampa.Rows(I)("valoreAzione") = iDtStampa.Rows(I)("NumAlunni") * iDtStampa.Rows(I)("euro") * iDtStampa.Rows(I)("azione")
                End If
              End If
            End If
          ' Publisher rule, with the same class handling.
          Case "E"
            If iDtStampa.Rows(I)("coded") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("scelta") Then
              If InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("Classe").ToString.Trim.Length = 0 Then
                iDtStampa.Rows(I)("azione") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("azione")
                iDtStampa.Rows(I)("valoreAzione") = iDtStampa.Rows(I)("NumAlunni") * iDtStampa.Rows(I)("euro") * iDtStampa.Rows(I)("azione")
              Else
                If iDtStampa.Rows(I)("Classe") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("Classe") Then
                  iDtStampa.Rows(I)("azione") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("azione")
                  iDtStampa.Rows(I)("valoreAzione") = iDtStampa.Rows(I)("NumAlunni") * iDtStampa.Rows(I)("euro") * iDtStampa.Rows(I)("azione")
                End If
              End If
            End If
          ' School-type rule, compared with the row's type description rather than its code.
          Case "S"
            'TIPO DI SCUOLA --
            If iDtStampa.Rows(I)("DescTipoScuola") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("scelta") Then
              If InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("Classe").ToString.Trim.Length = 0 Then
                iDtStampa.Rows(I)("azione") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("azione")
                iDtStampa.Rows(I)("valoreAzione") = iDtStampa.Rows(I)("NumAlunni") * iDtStampa.Rows(I)("euro") * iDtStampa.Rows(I)("azione")
              Else
                If iDtStampa.Rows(I)("Classe") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("Classe") Then
                  iDtStampa.Rows(I)("azione") = InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni(J)("azione")
                  iDtStampa.Rows(I)("valoreAzione") = iDtStampa.Rows(I)("NumAlunni") * iDtStampa.Rows(I)("euro") * iDtStampa.Rows(I)("azione")
                End If
              End If
            End If
        End Select
      Next J

      'assegna i valori di mm --- su  di riga 
      Dim iValore As Double = CDbl(iDtStampa.Rows(I)("Valoreazione"))


      ' Exactly one bucket receives the row value and the other two stay 0, so the report can
      ' total each school group per column.
      Dim iValoreEE As Double = 0
      Dim iValoreSU As Double = 0
      Dim iValoreMM As Double = 0
      Dim iValoreDeFEE As Double = 0
      Dim iValoreDeFSU As Double = 0
      Dim iValoreDeFMM As Double = 0
      ' Codes "1M" and "MM" go to MM, "1E" and "EE" go to EE, and every other code, including an
      ' empty one, goes to SU.
      Select Case iDtStampa.Rows(I)("CODTIPOSC")
        Case "1M", "MM"
          iDtStampa.Rows(I)("TipoScuola_EMS") = "MM"
          iValoreMM = iValore
          ' The flag is accepted as either True or 1. When it is set, the value is divided by 1.04
          ' and rounded to two decimals: 104 becomes 100 and 312.5 becomes 300.48. Math.Round uses
          ' banker's rounding on exact midpoints.
          If STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.Item(0)("Defiscalizzazione") = True OrElse _
           STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.Item(0)("Defiscalizzazione") = 1 Then
            'Se spunctato defiscalizzazione
            iValoreDeFMM = Math.Round(iValoreMM / 1.04, 2)
          Else
            iValoreDeFMM = iValoreMM
          End If
        Case "1E", "EE"
          iDtStampa.Rows(I)("TipoScuola_EMS") = "EE"
          iValoreEE = iValore
          If STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.Item(0)("Defiscalizzazione") = True OrElse _
           STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.Item(0)("Defiscalizzazione") = 1 Then
            'Se spunctato defiscalizzazione
            iValoreDeFEE = Math.Round(iValoreEE / 1.04, 2)
          Else
            iValoreDeFEE = iValoreEE
          End If
        Case Else
          iDtStampa.Rows(I)("TipoScuola_EMS") = "SU"
          iValoreSU = iValore
          If STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.Item(0)("Defiscalizzazione") = True OrElse _
           STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.Item(0)("Defiscalizzazione") = 1 Then
            'Se spunctato defiscalizzazione
            iValoreDeFSU = Math.Round(iValoreSU / 1.04, 2)
          Else
            iValoreDeFSU = iValoreSU
          End If
      End Select
      ' All six value columns are written on every row, zeros included, so no value column stays
      ' DBNull.
      iDtStampa.Rows(I)("ValoreDefiscalizzatoEE") = iValoreDeFEE
      iDtStampa.Rows(I)("ValoreDefiscalizzatoMM") = iValoreDeFMM
      iDtStampa.Rows(I)("ValoreDefiscalizzatoSU") = iValoreDeFSU
      iDtStampa.Rows(I)("ValoreEE") = iValoreEE
      iDtStampa.Rows(I)("ValoreMM") = iValoreMM
      iDtStampa.Rows(I)("ValoreSU") = iValoreSU
      ' Trattenuta type and the three commission rates come from the first row of whichever
      ' parameter set this row selected above.
      iDtStampa.Rows(I)("FlagMonoMandatario") = STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.Item(0)("TIPOTRATTENUTA")
      iDtStampa.Rows(I)("ProvvigioneEE") = STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.Item(0)("ProvvigioneEE")
      iDtStampa.Rows(I)("ProvvigioneMM") = STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.Item(0)("ProvvigioneMM")
      iDtStampa.Rows(I)("ProvvigioneSU") = STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DwParametriProvvigioni.Item(0)("ProvvigioneSU")
    Next

    ' Sorted by province, municipality and school for the preview. The dialog is modal, so the
    ' progress is hidden only after the user closes it.
    Dim iDV As DataView = iDtStampa.AsDataView
    iDV.Sort = "Provincia,Comune,CodScuola"
    Dim iFrm As New FrmAntePrimaStampe(iReportToRun, False, "", iDV, Nothing, False, False, "", "")
    iFrm.ShowDialog(Me)
    iFrm.Dispose()
    Me.ProgressBar_Caricamento.Visible = False
    Me.LabelXWait.Visible = False
    Me.LabelXWait.Text = "Caricamento dati in corso..."
    System.Windows.Forms.Application.DoEvents()
  End Sub

  ''' <summary>
  ''' Adds the columns that avviaStampa fills but the statistics table lacks. Adding a name the
  ''' table already has throws. Later lookups such as "azione" still find "Azione", because
  ''' DataTable column lookup ignores case when only one column matches.
  ''' </summary>
  Private Sub AggiungiColonneEditore(ByRef iDtStampa As DataTable)
    iDtStampa.Columns.Add("RagioneSociale", Type.GetType("System.String"))
    iDtStampa.Columns.Add("AnnoScolastico", Type.GetType("System.String"))
    iDtStampa.Columns.Add("Agente", Type.GetType("System.String"))
    iDtStampa.Columns.Add("TipoStampa", Type.GetType("System.String"))
    iDtStampa.Columns.Add("VersioneProgramma", Type.GetType("System.String"))
    iDtStampa.Columns.Add("NumAlunni", Type.GetType("System.Int32"))


    iDtStampa.Columns.Add("ValoreDefiscalizzatoEE", Type.GetType("System.Double"))
    iDtStampa.Columns.Add("ValoreDefiscalizzatoMM", Type.GetType("System.Double"))
    iDtStampa.Columns.Add("ValoreDefiscalizzatoSU", Type.GetType("System.Double"))

    iDtStampa.Columns.Add("ValoreEE", Type.GetType("System.Double"))
    iDtStampa.Columns.Add("ValoreMM", Type.GetType("System.Double"))
    iDtStampa.Columns.Add("ValoreSU", Type.GetType("System.Double"))
    iDtStampa.Columns.Add("FlagMonoMandatario", Type.GetType("System.Boolean"))
    iDtStampa.Columns.Add("ProvvigioneEE", Type.GetType("System.Double"))
    iDtStampa.Columns.Add("ProvvigioneMM", Type.GetType("System.Double"))
    iDtStampa.Columns.Add("ProvvigioneSU", Type.GetType("System.Double"))
    iDtStampa.Columns.Add("TipoScuola_EMS", Type.GetType("System.String"))
    iDtStampa.Columns.Add("AliquotaEnasarco", Type.GetType("System.Double"))
    iDtStampa.Columns.Add("Abbattimento", Type.GetType("System.Double"))
    iDtStampa.Columns.Add("Azione", Type.GetType("System.Int32"))
    iDtStampa.Columns.Add("ValoreAzione", Type.GetType("System.Double"))

  End Sub

  ''' <summary>
  ''' Returns a suffix that starts with " AND" for the adoption filter, or an empty string for all
  ''' adoptions. Non-possession, cycle start and new adoption each replace the value, and the last
  ''' checked one wins. The exclude-suggested test is appended in every case, for example " AND
  ''' Acquistare='S' AND LEN(TRIM(CONSIGLIATO))=0".
  ''' </summary>
  Private Function DeterminaSubFilter() As String
    DeterminaSubFilter = ""
    If Me.OPZ_TIPO_ADO_TUTTI.Checked = False Then
      If Me.OPZ_TIPO_ADO_NONINPOSSESSO.Checked = True Then DeterminaSubFilter = " AND Acquistare='S'"
      If Me.OPZ_TIPO_ADO_INZIOCICLO.Checked = True Then
        ' Cycle start means class 1 for MM, classes 1 or 4 for EE, and classes 1 or 3 for every
        ' other school type.
        DeterminaSubFilter = " AND (" +
                         "     (CodTipoSc IN ('MM', '1M') and Classe=1) OR " +
                         "     (CodTipoSc IN ('EE','1E')  and classe IN (1,4)) OR " +
                         "     (CodTipoSc NOT IN ('EE','1E','MM', '1M') and classe IN (1,3))" +
                         "     )"
      End If

      If Me.OPZ_TIPO_ADO_NUOVA.Checked = True Then DeterminaSubFilter = " AND Nuova='S'"
    End If
    If Me.CK_ESCLUDICONSIGLIATI.Checked = True Then
      DeterminaSubFilter = DeterminaSubFilter + " AND LEN(TRIM(CONSIGLIATO))=0"
    End If
  End Function

  ''' <summary>
  ''' Places the search grid over the code box, nearly the size of the form. The grid is bound to
  ''' the sub-agents with a zone and prefiltered with the text already typed. DoEvents lets the move
  ''' and resize paint before the grid is shown, focused and given its caret at the end of the
  ''' search text.
  ''' </summary>
  Private Sub ApriRicerca(ByVal iTipoRicerca As Interfacce.TipoTabelle.Gestione)
    Dim iPointRicerca As Point = New Point
    Dim iSizeRicerca As Size = New Size
    Select Case iTipoRicerca
      Case Interfacce.TipoTabelle.Gestione.SubAgenti
        Me.URicerche.SetInterfaccia(InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario) = iTipoRicerca
        iPointRicerca.X = Me.txtCodSubAgenzia.Location.X
        iPointRicerca.Y = Me.txtCodSubAgenzia.Location.Y
        iSizeRicerca.Width = Me.Width - 10
        iSizeRicerca.Height = Me.Height - 40
        Me.URicerche.SetFiltroricerca(Me.TxtSubAgenzia.Text)
    End Select

    Me.URicerche.Location = iPointRicerca
    Me.URicerche.Size = iSizeRicerca
    System.Windows.Forms.Application.DoEvents()
    Me.URicerche.Visible = True
    Me.URicerche.txtRicerca.SelectionStart = Me.URicerche.txtRicerca.TextLength
    Me.URicerche.txtRicerca.Focus()
  End Sub

  ''' <summary>
  ''' Ignored during loading and programmatic edits. Typing a name while no code is chosen opens the
  ''' search, and any error from opening it is discarded.
  ''' </summary>
  Private Sub TxtAgenzia_TextChanged(sender As Object, e As EventArgs) Handles TxtSubAgenzia.TextChanged
    If Me._InLoading = True Then
      Exit Sub
    End If
    Dim iNomeText As String = sender.name.ToString.Trim.ToUpper
    Select Case iNomeText
      Case "TXTSUBAGENZIA"
        If Me.txtCodSubAgenzia.Text.Trim.Length = 0 Then
          Try
            Me.ApriRicerca(Interfacce.TipoTabelle.Gestione.SubAgenti)
          Catch ex As Exception
          End Try
          Exit Sub
        End If

        ' Emptying the name clears the code too. The guard stops the nested TextChanged from
        ' reopening the search.
        If Me.TxtSubAgenzia.Text.Trim.Length = 0 Then
          Me._InLoading = True
          Me.txtCodSubAgenzia.Text = ""
          Me.TxtSubAgenzia.Text = ""
          Me._InLoading = False
          Exit Sub
        End If
    End Select
  End Sub


  ''' <summary>
  ''' Read-only fields, as for a logged-in sub-agent, ignore keys. Only Enter or F12 on the name
  ''' field with no code chosen does anything: it opens the search. Every other listed key falls
  ''' through with no action.
  ''' </summary>
  Private Sub TxtAgenzia_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtSubAgenzia.KeyDown
    If sender.readonly = True Then Exit Sub
    Select Case e.KeyCode
      Case Keys.Menu
      Case Keys.Tab
        Dim iNomeText As String = sender.name.ToString.Trim.ToUpper
        Select Case iNomeText
          Case "TXTSUBAGENZIA"
        End Select
      Case Keys.F1
      Case Keys.Enter, Keys.F12
        Dim iNomeText As String = sender.name.ToString.Trim.ToUpper
        Select Case iNomeText
          Case "TXTSUBAGENZIA"
            If Me.txtCodSubAgenzia.Text.Trim.Length = 0 Then
              Try
                Me.ApriRicerca(Interfacce.TipoTabelle.Gestione.SubAgenti)
              Catch ex As Exception
              End Try
            End If
        End Select
      Case Keys.F2
      Case Keys.F3
      Case Keys.F4
      Case Keys.F5
      Case Keys.F6
      Case Keys.F7
      Case Keys.F8
      Case Keys.F9
      Case Keys.F10
      Case Keys.F11
      Case Keys.Shift
      Case Keys.Control
      Case Keys.Alt
      Case Keys.Back
      Case Keys.Space
    End Select
  End Sub


  ''' <summary>
  ''' Clears the selection and disables printing. The guard matters here: clearing the code first
  ''' and then the name would otherwise let TextChanged open the search.
  ''' </summary>
  Private Sub TxtAgenzia_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtSubAgenzia.ButtonCustomClick
    Me._InLoading = True
    Me.txtCodSubAgenzia.Text = ""
    Me.TxtSubAgenzia.Text = ""
    Me.CmdStampElenco.Enabled = False
    Me._InLoading = False
  End Sub

  Private Sub CmdStampElenco_Click(sender As Object, e As EventArgs) Handles CmdStampElenco.Click
    ' An empty code is only rejected while the code box is enabled. With the all-sub-agents box
    ' checked the box is disabled, so printing goes ahead without a code.
    If Me.txtCodSubAgenzia.Text.Trim.Length = 0 AndAlso Me.txtCodSubAgenzia.Enabled = True Then
      MessageBox.Show("Non Si E' Selezionata Nessuna Sub Agenzia", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
      Exit Sub
    End If

    ' Only the editor and valued-school layouts reach avviaStampa.
    Select Case Me._GruppoStampaSelezionato
      Case "GRUPPO_EDITORE", "GRUPPO_SCUOLA_VALORIZZATA"
        avviaStampa(Me._GruppoStampaSelezionato)
      Case "GRUPPO_SCUOLA_VALORIZZATA_COMPATTA"

    End Select
  End Sub

  Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click
    Me.Close()
    Me.Dispose()
  End Sub

  ''' <summary>
  ''' Callback from the search grid: Exit hides it and keeps printing disabled while no code is set,
  ''' and Enter takes the chosen row.
  ''' </summary>
  Private Sub URicerche_RequestCommand(sender As Object, sCommand As Interfacce.GrigliaTemplate.Eventi, e As EventArgs) Handles URicerche.RequestCommand
    Select Case sCommand
      Case Interfacce.GrigliaTemplate.Eventi.Exit

        Me.URicerche.Visible = False

        Select Case Me.URicerche.GetInterfaccia
          Case Interfacce.TipoTabelle.Gestione.SubAgenti, Interfacce.TipoTabelle.Gestione.Scuole
            Me.TxtSubAgenzia.Focus()
            If Me.txtCodSubAgenzia.Text.Trim.Length = 0 Then
              Me.CmdStampElenco.Enabled = False
            End If
        End Select
      Case Interfacce.GrigliaTemplate.Eventi.Enter
        Select Case Me.URicerche.GetInterfaccia
          Case Interfacce.TipoTabelle.Gestione.SubAgenti
            ' The name and ID are copied from the selected row under the guard so TextChanged does
            ' not reopen the search. Printing is enabled afterwards because a sub-agent is now
            ' set.
            Me._InLoading = True

            Me.TxtSubAgenzia.Text = Me.URicerche.GetRigaSelezionata.Cells("denominazione").Value.ToString
            Me.txtCodSubAgenzia.Text = Me.URicerche.GetRigaSelezionata.Cells("ID").Value.ToString

            Me.TxtSubAgenzia.ButtonCustom.Enabled = True
            Me.URicerche.Visible = False
            System.Windows.Forms.Application.DoEvents()


            Me._InLoading = False
            Me.CmdStampElenco.Enabled = True
        End Select
    End Select

  End Sub


  ''' <summary>
  ''' The scheme is green for the active layout and red for the other. Unchecked falls back to the
  ''' editor layout.
  ''' </summary>
  Private Sub OPZ_PROV_SCUOLA_CheckedChanged(sender As Object, e As EventArgs) Handles OPZ_PROV_SCUOLA.CheckedChanged
    If Me.OPZ_PROV_SCUOLA.Checked = True Then
      Me.OPZ_PROV_SCUOLA.TextColor = Color.DarkGreen
      Me.OPZ_PROV_EDITORE.TextColor = Color.Red
      Me._GruppoStampaSelezionato = "GRUPPO_SCUOLA_VALORIZZATA"
    Else
      OPZ_PROV_SCUOLA.TextColor = Color.Red
      OPZ_PROV_EDITORE.TextColor = Color.DarkGreen
      Me._GruppoStampaSelezionato = "GRUPPO_EDITORE"
    End If

  End Sub

  ''' <summary>
  ''' One handler for all four options recolors each of them, so the colors match whichever option
  ''' is checked after any change.
  ''' </summary>
  Private Sub OPZ_TIPO_ADO_TUTTI_CheckedChanged(sender As Object, e As EventArgs) Handles OPZ_TIPO_ADO_TUTTI.CheckedChanged, OPZ_TIPO_ADO_INZIOCICLO.CheckedChanged, OPZ_TIPO_ADO_NUOVA.CheckedChanged, OPZ_TIPO_ADO_NONINPOSSESSO.CheckedChanged
    If Me.OPZ_TIPO_ADO_TUTTI.Checked = True Then
      Me.OPZ_TIPO_ADO_TUTTI.TextColor = Color.DarkGreen
    Else
      OPZ_TIPO_ADO_TUTTI.TextColor = Color.Red
    End If

    If Me.OPZ_TIPO_ADO_INZIOCICLO.Checked = True Then
      Me.OPZ_TIPO_ADO_INZIOCICLO.TextColor = Color.DarkGreen
    Else
      OPZ_TIPO_ADO_INZIOCICLO.TextColor = Color.Red
    End If


    If Me.OPZ_TIPO_ADO_NONINPOSSESSO.Checked = True Then
      Me.OPZ_TIPO_ADO_NONINPOSSESSO.TextColor = Color.DarkGreen
    Else
      OPZ_TIPO_ADO_NONINPOSSESSO.TextColor = Color.Red
    End If

    If Me.OPZ_TIPO_ADO_NUOVA.Checked = True Then
      Me.OPZ_TIPO_ADO_NUOVA.TextColor = Color.DarkGreen
    Else
      OPZ_TIPO_ADO_NUOVA.TextColor = Color.Red
    End If
  End Sub

  ''' <summary>
  ''' Checking the box disables the sub-agent fields and allows printing with no code. Unchecking
  ''' clears the fields under the guard and disables printing until a sub-agent is picked again.
  ''' </summary>
  Private Sub CK_SELEZIONA_TUTTI_Isubagenti_CheckedChanged(sender As Object, e As EventArgs) Handles CK_SELEZIONA_TUTTI_Isubagenti.CheckedChanged
    If Me.CK_SELEZIONA_TUTTI_Isubagenti.Checked = True Then
      Me.CK_SELEZIONA_TUTTI_Isubagenti.TextColor = Color.DarkGreen
      Me.txtCodSubAgenzia.Enabled = False
      Me.TxtSubAgenzia.Enabled = False
      Me.CmdStampElenco.Enabled = True
    Else
      Me.CK_SELEZIONA_TUTTI_Isubagenti.TextColor = Color.Red
      Me._InLoading = True
      Me.txtCodSubAgenzia.Text = ""
      Me.TxtSubAgenzia.Text = ""
      Me._InLoading = False
      Me.txtCodSubAgenzia.Enabled = True
      Me.TxtSubAgenzia.Enabled = True
      Me.CmdStampElenco.Enabled = False
    End If
  End Sub

  ''' <summary>
  ''' Only the color changes here. The option itself is read by avviaStampa and DeterminaSubFilter
  ''' when printing.
  ''' </summary>
  Private Sub CK_ESCLUDICONSIGLIATI_CheckedChanged(sender As Object, e As EventArgs) Handles CK_ESCLUDICONSIGLIATI.CheckedChanged
    If Me.CK_ESCLUDICONSIGLIATI.Checked = True Then
      Me.CK_ESCLUDICONSIGLIATI.TextColor = Color.DarkGreen
    Else
      Me.CK_ESCLUDICONSIGLIATI.TextColor = Color.Red
    End If
  End Sub

#End Region

#Region "!!!!!!!!!! DATA TABLE E DATA VIEW !!!!!!!!!"
  ''' <summary>
  ''' Detached copy of the publisher list made in Shown. The view below filters it by the province
  ''' publisher codes.
  ''' </summary>
  Private _DtEditoriAdozionali As DataTable
  Private _DwEditoriAdozionali As DataView
  Private _DwProvinceCompletoSwap As DataView

  Private _DtAdozioniLibriSwap As DataTable
  ''' <summary>
  ''' Rebuilt on every print from the cached adoption statistics and the combined filter expression.
  ''' </summary>
  Private _DwAdozioniLibriSwap As DataView
  ''' <summary>
  ''' The school map view whose filter is reset before the pupil counts are gathered, with a table
  ''' copy beside it.
  ''' </summary>
  Public _DwMappaScuolaSwap As DataView
  Public _DtMappaScuolaSwap As DataTable
#End Region

End Class
