Public Class XfrmCambi
    ''' <summary>
    ''' Printer name and copy count, read only by Esegui_Stampa when FlagStampa is nonzero and the
    ''' report goes straight to the printer instead of the preview.
    ''' </summary>
    Private deviceName As String
    Private NumCopieStampa As Int32
    ''' <summary>
    ''' The handler is also attached to txtAgente2 in XfrmCambi_Load, so it picks the target field
    ''' from the active tab rather than from sender. The sub-agent id goes into Tag and "Cognome
    ''' Nome" goes into Text.
    ''' </summary>
    Private Sub txtAgente1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAgente1.ButtonClick
        Dim sSql As String

        ' The inner join keeps only sub-agents that have at least one ZonaAgenti row, and DISTINCT
        ' collapses an agent who has many zone rows into a single line.
        sSql = "SELECT DISTINCT AnagraficaSubAgente.Cognome, AnagraficaSubAgente.Nome, ZonaAgenti.IdSubAgente"
        sSql = sSql & " FROM AnagraficaSubAgente INNER JOIN ZonaAgenti ON ZonaAgenti.IdSubAgente = AnagraficaSubAgente.Id"
        sSql = sSql & " ORDER BY AnagraficaSubAgente.Cognome, AnagraficaSubAgente.Nome;"

        'Tabella Intermedia
        AddColumnsGridRicerca(0, "Cognome", "Cognome", 300, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        ' The column indexes set here match the positions read back from RigaGriglia below: 0 is
        ' Cognome, 1 is Nome and 2 is IdSubAgente.
        AddColumnsGridRicerca(1, "Nome", "Nome", 400, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "IdSubAgente", "IdSubAgente", 100, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        ' frmGriglia is the My.Forms default instance, so its properties carry over from one
        ' lookup to the next; each caller sets all three before ShowDialog so that no earlier
        ' query is reused.
        My.Forms.frmGriglia.cnnGriglia = GetConnectionString()
        My.Forms.frmGriglia.queryGriglia = sSql
        My.Forms.frmGriglia.nomefileVisualizzazione = "lstAgenti"
        My.Forms.frmGriglia.ShowDialog()
        ' A first cell of "0" is treated as a cancelled or empty pick, and the fields are left
        ' unchanged.
        If RigaGriglia(0) <> "0" Then
            If schede.SelectedIndex = 0 Then
                txtAgente1.Tag = RigaGriglia(2)
                txtAgente1.Text = Trim(RigaGriglia(0)) & " " & Trim(RigaGriglia(1))
            Else
                txtAgente2.Tag = RigaGriglia(2)
                txtAgente2.Text = Trim(RigaGriglia(0)) & " " & Trim(RigaGriglia(1))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The shared child-form counter is decremented only when this form closes on its own, and not
    ''' when the MDI parent is closing all of its children.
    ''' </summary>
    Private Sub XfrmCambi_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If e.CloseReason <> CloseReason.MdiFormClosing Then
            modPrivato.m_ChildFormNumber -= 1
        End If
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub XfrmCambi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Escape closes the form in the same way as btnEsci.
        If e.KeyChar = Chr(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

  
    Private Sub XfrmCambi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form opens at the top-left corner of its container.
        Me.Top = 0
        Me.Left = 0

        ' When the connection test fails, Close is requested.
        If TestConnessione() = False Then
            Me.Close()
        End If


        ' The second-tab fields reuse the first-tab lookup handlers. Each handler checks
        ' schede.SelectedIndex, not sender, to decide which field receives the pick.
        AddHandler txtPr2.ButtonClick, AddressOf txtPr1_ButtonClick
        AddHandler txtComune2.ButtonClick, AddressOf txtComune1_ButtonClick
        AddHandler txtAgente2.ButtonClick, AddressOf txtAgente1_ButtonClick


        'Attivo il pannello di Default
        rdMamm.SelectedIndex = 0
        ' Setting SelectedIndex raises the SelectedIndexChanged handlers when the value changes,
        ' and those handlers enable the matching inputs. On rdRiepilogo, index 2 is the province
        ' summary.
        rdRiepilogo.SelectedIndex = 2
    End Sub

    ''' <summary>
    ''' Province lookup. Its Tag (IDProvincia) later narrows the town lookup and the report build,
    ''' while its Text (the Provincia code) is what the province summary matches on.
    ''' </summary>
    Private Sub txtPr1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPr1.ButtonClick
        Dim sSql As String

        'Tabella Intermedia
        AddColumnsGridRicerca(0, "id", "IdProvincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        AddColumnsGridRicerca(1, "Provincia", "Provincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "NomeProvincia", "NomeProvincia", 200, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        ' Joining AgenzieProvince lists only provinces that appear in that table. DISTINCT is
        ' needed because a province can have several rows there.
        sSql = "SELECT Distinct Province.IDProvincia, Province.Provincia, Province.NomeProvincia "
        sSql = sSql & " FROM Province INNER JOIN AgenzieProvince ON Province.IDProvincia = AgenzieProvince.IdProvincia "
        sSql = sSql & " Order By Province.Provincia ASC"


        My.Forms.frmGriglia.cnnGriglia = GetConnectionString()
        My.Forms.frmGriglia.queryGriglia = sSql
        My.Forms.frmGriglia.nomefileVisualizzazione = "lstAgenzie"
        My.Forms.frmGriglia.ShowDialog()
        ' Position 0 of the SELECT (IDProvincia) goes into Tag and position 1 (Provincia) goes
        ' into Text.
        If RigaGriglia(0) <> "0" Then
            If schede.SelectedIndex = 0 Then
                txtPr1.Text = RigaGriglia(1)
                txtPr1.Tag = RigaGriglia(0)
            Else
                txtPr2.Text = RigaGriglia(1)
                txtPr2.Tag = RigaGriglia(0)
            End If
        End If

    End Sub

    Private Sub rdMamm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdMamm.SelectedIndexChanged
        ' Clearing first stops a Tag left from an earlier choice from reaching Crea_Tabella_Mamm.
        ' That method tests the school code first, then the province or town Tag, and then the
        ' agent Tag.
        Pulisci_Campi()

        ' 0 enables the school fields, 1 enables the agent and 2 enables town and province.
        ' Nothing in this handler disables fields.
        Select Case rdMamm.SelectedIndex
            Case 0
                txtCodScuola.Enabled = True
                txtDescScuola.Enabled = True
            Case 1
                txtAgente1.Enabled = True
            Case 2
                txtComune1.Enabled = True
                txtPr1.Enabled = True
        End Select
    End Sub


    ''' <summary>
    ''' Disables every TextEdit in grpRiepiloghi and then enables only the one that feeds the chosen
    ''' summary: 0 is agent, 1 is town and 2 is province.
    ''' </summary>
    Private Sub rdRiepilogo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdRiepilogo.SelectedIndexChanged
        Dim oControl As Windows.Forms.Control
        Dim oTextBox As DevExpress.XtraEditors.TextEdit


        ' Only Enabled changes here; Text and Tag keep their values. Crea_Tabella_Mamm reads
        ' txtAgente2.Tag on the second tab whatever index is selected.
        For Each oControl In grpRiepiloghi.Controls
            If TypeOf oControl Is DevExpress.XtraEditors.TextEdit Then
                oTextBox = oControl
                oTextBox.Enabled = False
            End If
        Next

        Select Case rdRiepilogo.SelectedIndex
            Case 0
                txtAgente2.Enabled = True

            Case 1
                txtComune2.Enabled = True

            Case 2
                txtPr2.Enabled = True
        End Select

    End Sub


    ''' <summary>
    ''' Town lookup, also shared with txtComune2. Only towns in provinces listed in AgenzieProvince
    ''' are offered, and they are narrowed to the province chosen on the same tab.
    ''' </summary>
    Private Sub txtComune1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtComune1.ButtonClick
        Dim sSql As String

        'Tabella Intermedia
        AddColumnsGridRicerca(0, "idComune", "idComune", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        AddColumnsGridRicerca(1, "Comune", "Comune", 180, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Sigla", "CodiceComuneDiNascita", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(3, "Cap", "CAP", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(4, "Provincia", "NomeProvincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(5, "Regione", "Regione", 150, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        sSql = "SELECT Distinct Comuni.IDComune, Comuni.IDProvincia, Comuni.Comune, Comuni.CodiceComuneDiNascita, Comuni.CAP, Province.NomeProvincia, Regioni.Regione, Regioni.IDRegione"
        sSql = sSql & " FROM ((Province INNER JOIN Comuni ON Province.IDProvincia = Comuni.IDProvincia) INNER JOIN Regioni ON Province.IDRegione = Regioni.IDRegione) "
        sSql = sSql & " INNER JOIN AgenzieProvince ON Province.IDProvincia = AgenzieProvince.IdProvincia"
        ' A Tag of Nothing converts to 0 through CLng, so no filter is added. A Tag of 12 appends
        ' " Where Comuni.IDProvincia=12" before the ORDER BY.
        If schede.SelectedIndex = 0 Then
            If CLng(txtPr1.Tag) <> 0 Then
                sSql = sSql & " Where Comuni.IDProvincia=" & CLng(txtPr1.Tag)
            End If
        Else
            If CLng(txtPr2.Tag) <> 0 Then
                sSql = sSql & " Where Comuni.IDProvincia=" & CLng(txtPr2.Tag)
            End If
        End If
        sSql = sSql & " ORDER BY Comuni.Comune;"


        My.Forms.frmGriglia.cnnGriglia = GetConnectionString()
        My.Forms.frmGriglia.queryGriglia = sSql
        My.Forms.frmGriglia.nomefileVisualizzazione = "lstComuni"
        My.Forms.frmGriglia.ShowDialog()
        If RigaGriglia(0) <> "0" Then
            If schede.SelectedIndex = 0 Then
                ' RigaGriglia follows the SELECT list, where Comune is position 2 and IDComune is
                ' position 0. It does not follow the grid column definitions above.
                txtComune1.Text = RigaGriglia(2)
                txtComune1.Tag = RigaGriglia(0)
            Else
                txtComune2.Text = RigaGriglia(2)
                txtComune2.Tag = RigaGriglia(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the school filter dialog and turns its choices into a WHERE fragment for
    ''' Carica_Scuole. Each condition is appended with a trailing And so that the last one can be
    ''' cut off at the end.
    ''' </summary>
    Private Sub txtCodScuola_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCodScuola.ButtonClick
        Dim frmFiltraScuole As XfrmFiltraScuole
        
        Dim sFiltro As String = ""
        Dim idProvincia As Int64

        frmFiltraScuole = New XfrmFiltraScuole

        sFiltro = ""

        If frmFiltraScuole.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            sFiltro = ""

            ' Each checked box excludes one TipoIstituto value.
            If frmFiltraScuole.chkXX.Checked = True Then
                sFiltro = sFiltro & "TipoIstituto<>'XX' And "
            End If

            If frmFiltraScuole.chk1M.Checked = True Then
                sFiltro = sFiltro & "TipoIstituto<>'1M' And "
            End If

            If frmFiltraScuole.chk1E.Checked = True Then
                sFiltro = sFiltro & "TipoIstituto<>'1E' And "
            End If

            ' A province list is added only when some provinces are checked but not all; with
            ' every province checked the condition is left out. Checking ids 3 and 7 gives "
            ' Scuole.idProvincia in (3,7) And ".
            If frmFiltraScuole.cmbProvince.Properties.Items.GetCheckedValues.Count > 0 And frmFiltraScuole.cmbProvince.Properties.Items.GetCheckedValues.Count <> frmFiltraScuole.cmbProvince.Properties.Items.Count Then
                sFiltro = sFiltro & " Scuole.idProvincia in ("
                For Each idProvincia In frmFiltraScuole.cmbProvince.Properties.Items.GetCheckedValues
                    sFiltro = sFiltro & idProvincia.ToString & ","
                Next
                ' Mid drops the final comma before the closing parenthesis.
                sFiltro = Mid(sFiltro, 1, Len(sFiltro) - 1) & ") And "
            End If

            ' A town Tag of Nothing gives 0 through CLng, so no town condition is added.
            If CLng(frmFiltraScuole.txtComune.Tag) <> 0 Then
                sFiltro += "Scuole.idComune=" & CLng(frmFiltraScuole.txtComune.Tag) & " AND "
            End If

            If frmFiltraScuole.txtTipiScuola.Tag <> "" Then
                ' CharIndex keeps schools whose TipoIstituto occurs anywhere inside the Tag
                ' string. Single quotes are doubled so the Tag text stays inside the SQL literal.
                sFiltro = sFiltro & " CharIndex(TipoIstituto,'" & Replace(Trim(frmFiltraScuole.txtTipiScuola.Tag), "'", "''") & "')<>0 And "
            End If


            ' Removes the last four characters, that is the closing "And " or "AND ". For example,
            ' "TipoIstituto<>'XX' And " becomes "TipoIstituto<>'XX' ".
            If sFiltro <> "" Then
                sFiltro = Mid(sFiltro, 1, Len(sFiltro) - 4)
            End If

            ' Runs even when no option was set; in that case sFiltro is "" and only the user-type
            ' restriction in Carica_Scuole can apply.
            Carica_Scuole(sFiltro)
        End If
        ' The dialog is disposed whether it was confirmed or cancelled.
        frmFiltraScuole.Dispose()

    End Sub


    ''' <summary>
    ''' Shows the school lookup with the given WHERE fragment and writes the pick into txtCodScuola
    ''' and txtDescScuola. The join on AgenzieProvince limits schools to the provinces listed there.
    ''' </summary>
    Private Sub Carica_Scuole(ByVal sFiltro As String)
        Dim sSql As String

        Me.Cursor = Cursors.WaitCursor

        AddColumnsGridRicerca(0, "Codice", "CodScuola", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(1, "Denominazione", "NomeScuola", 250, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Cap", "Cap", 60, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(3, "Comune", "Comune", 100, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(4, "Pr", "Provincia", 50, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        sSql = "SELECT distinct Scuole.CodScuola, Scuole.NomeScuola, Scuole.Indirizzo, Comuni.Comune, Province.Provincia"
        sSql = sSql & " FROM ((AgenzieProvince INNER JOIN Scuole ON AgenzieProvince.IdProvincia = Scuole.IdProvincia) INNER JOIN Comuni ON Scuole.IdComune = Comuni.IDComune) INNER JOIN Province ON Comuni.IDProvincia = Province.IDProvincia"
        If Trim(sFiltro) <> "" Then
            ' Generic users only see the schools of their own zone, whether or not other filters
            ' were set.
            If Utente.TipoUtente = TipoUtente.UtenteGenerico Then
                ' sFiltro arrives with its trailing And already removed, so the zone restriction
                ' is joined with a new " And ".
                sFiltro = sFiltro & " And Scuole.CodScuola In (Select Distinct CodMeccanografico From ZonaAgenti Where IdSubAgente=" & Utente.idUtente & ")"
            End If
        Else
            If Utente.TipoUtente = TipoUtente.UtenteGenerico Then
                ' With no other filter, the zone restriction becomes the whole condition and has
                ' no leading And.
                sFiltro = " Scuole.CodScuola In (Select Distinct CodMeccanografico From ZonaAgenti Where IdSubAgente=" & Utente.idUtente & ")"
            End If
        End If
        ' WHERE is added only when there is some condition; other user types with an empty filter
        ' see every school in the joined provinces.
        If Trim(sFiltro) <> "" Then
            sSql = sSql & " Where " & sFiltro
        End If

        sSql = sSql & " Order By Scuole.CodScuola"

        My.Forms.frmGriglia.cnnGriglia = GetConnectionString()
        My.Forms.frmGriglia.queryGriglia = sSql
        My.Forms.frmGriglia.nomefileVisualizzazione = "lstScuole"
        My.Forms.frmGriglia.ShowDialog()
        Me.Cursor = Cursors.Default
        ' Code and name come from SELECT positions 0 and 1. Only the first-tab school fields are
        ' filled.
        If RigaGriglia(0) <> "0" Then
            txtCodScuola.Text = RigaGriglia(0)
            txtDescScuola.Text = RigaGriglia(1)

        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the report data in a fixed chain of tables suffixed with the user id: TabMammUno_,
    ''' then TabMamm_, then TabMamm_..._Duplicati, then grassetto_TabMamm_, and finally qryMamm_.
    ''' Each step reads the table of the step before it. It then prints the detail report on the
    ''' first tab or a summary on the second. Every early exit passes through Finally, which closes
    ''' the reader and both connections.
    ''' </summary>
    Private Sub Crea_Tabella_Mamm(ByVal FlagStampa As Int32)
        Dim cnn As New SqlClient.SqlConnection(GetConnectionString())
        Dim cnn2 As New SqlClient.SqlConnection(GetConnectionString())
        Dim cmdNet As New SqlClient.SqlCommand
        Dim cmdNet2 As New SqlClient.SqlCommand
        Dim NomeTab As String
        Dim NomeTab1 As String
        Dim NumRecord As Long = 0
        Dim dr As SqlClient.SqlDataReader
        Dim Classe As Int32
        Dim Sezione As String
        Dim Cod As Long
        Dim CodScuola As String
        Dim sSql As String = ""
        Dim NumRecordUno As Long = 0
        Dim SiglaMaterie As String = ""
        Dim Annullato As String
        Dim Count As Integer

        'Tabella Intermedia
        NomeTab1 = "TabMammUno_" & Utente.idUtente.ToString
        ' The user-id suffix keeps each user's tables apart. User 15 gets TabMammUno_15 and
        ' TabMamm_15, and Esegui_Stampa turns report locations ending in "_0" into "_15" to match.
        NomeTab = "TabMamm_" & Utente.idUtente.ToString

        
        Me.Cursor = Cursors.WaitCursor
        Try
            cnn.Open()
            ' The progress bar on frmInizio advances with PerformStep before each SQL step. It is
            ' set again to the row count before the loop and to 3 before the final steps.
            ImpostaprgBar(5)
            cmdNet.Connection = cnn
            ' The table is dropped if it exists because SELECT INTO fails when the target table is
            ' already there.
            sSql = "IF  EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'" & NomeTab1 & "') AND type in (N'U'))"
            sSql = sSql & "DROP TABLE " & NomeTab1 & ";"
            ' The RIGHT JOIN keeps every adoption, even one whose ISBN has no Libri row; those
            ' rows get a null Materie.SIGLA. Every row starts with Annullato 'N'.
            sSql = sSql & "SELECT Adozioni.CodScuola, Comuni.Comune, Scuole.NomeScuola, Province.Provincia, Materie.Priorita, Materie.COD, Materie.SIGLA as Materie_SIGLA, Adozioni.Classe, Adozioni.Sezione, Editori.SIGLA As Editori_SIGLA, Libri.Euro,Libri.CodISBN,Libri.CodOpe ,'N' AS Annullato INTO " & NomeTab1
            sSql = sSql & " FROM (((((Libri RIGHT JOIN Adozioni ON Libri.CODISBN = Adozioni.CodISBN) LEFT JOIN Editori ON Libri.CODED = Editori.CODED) LEFT JOIN Materie ON Libri.CODMAT = Materie.COD) LEFT JOIN Scuole ON Adozioni.CodScuola = Scuole.CodScuola) LEFT JOIN Comuni ON Scuole.IdComune = Comuni.IDComune) LEFT JOIN Province ON Scuole.IdProvincia = Province.IDProvincia"
            ' The school code takes precedence. Otherwise province and town filters apply, both
            ' together when both are set. With none of them set, the statement has no WHERE at
            ' all.
            If Trim(txtCodScuola.Text) <> "" Then
                sSql = sSql & " WHERE IsNull(Materie.SIGLA,'')<>'' AND Adozioni.CodScuola='" & Replace(txtCodScuola.Text, "'", "''") & "'"
            ElseIf Val(txtPr1.Tag) <> 0 Or Val(txtComune1.Tag) <> 0 Then
                ' Only school codes whose third and fourth characters are 'MM' or '1M' are kept.
                sSql = sSql & " WHERE isnull(Materie.SIGLA,'')<>'' AND (substring(Adozioni.CodScuola,3,2)='MM' or substring(Adozioni.CodScuola,3,2)='1M') "


                If Val(txtPr1.Tag) <> 0 Then
                    sSql = sSql & " And Scuole.IdProvincia = " & Val(txtPr1.Tag)
                End If

                If Val(txtComune1.Tag) <> 0 Then
                    sSql = sSql & " And Scuole.IdComune = " & Val(txtComune1.Tag)
                End If
                
            End If

            ' Grouping on every selected column removes rows that are identical in all of them.
            sSql = sSql & " GROUP BY Adozioni.CodScuola, Comuni.Comune, Scuole.NomeScuola, Province.Provincia, Materie.PRIORITA, Materie.COD, Materie.SIGLA , Adozioni.Classe, Adozioni.Sezione, Editori.SIGLA,Libri.Euro,Libri.CodISBN,Libri.CodOpe"
            ' When the active tab has an agent Tag above 0, the statement built above is replaced
            ' completely. School, province and town filters are then ignored, and schools are
            ' limited to that agent's ZonaAgenti rows.
            If (txtAgente1.Tag > 0 And schede.SelectedIndex = 0) Or (txtAgente2.Tag > 0 And schede.SelectedIndex = 1) Then
                sSql = "IF  EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'" & NomeTab1 & "') AND type in (N'U'))"
                sSql = sSql & "DROP TABLE " & NomeTab1 & ";"
                sSql = sSql & "SELECT ZonaAgenti.idSubAgente, Adozioni.CodScuola, Comuni.Comune, Scuole.NomeScuola, Province.Provincia, Materie.Priorita, Materie.COD, Materie.SIGLA As Materie_SIGLA, Adozioni.Classe, Adozioni.Sezione, Editori.SIGLA as Editori_SIGLA, Libri.EURO, Libri.CodISBN, Libri.CODOPE, 'N' AS Annullato INTO " & NomeTab1
                ' ZonaAgenti is a LEFT JOIN, but the WHERE on ZonaAgenti.idSubAgente drops rows
                ' that have no zone match. The extra idSubAgente column is discarded when TabMamm_
                ' is built.
                sSql = sSql & " FROM ((((((Libri RIGHT JOIN Adozioni ON Libri.CodISBN = Adozioni.CodISBN) LEFT JOIN Editori ON Libri.CODED = Editori.CODED) LEFT JOIN Materie ON Libri.CODMAT = Materie.COD) LEFT JOIN Scuole ON Adozioni.CodScuola = Scuole.CodScuola) LEFT JOIN Comuni ON Scuole.IdComune = Comuni.IDComune) LEFT JOIN Province ON Scuole.IdProvincia = Province.IDProvincia) LEFT JOIN ZonaAgenti ON Scuole.CodScuola = ZonaAgenti.CodMeccanografico"
                If schede.SelectedIndex = 0 Then
                    sSql = sSql & " Where ZonaAgenti.idSubAgente =" & txtAgente1.Tag & " AND (substring(Adozioni.CodScuola,3,2)='MM' or substring(Adozioni.CodScuola,3,2)='1M') "
                Else
                    sSql = sSql & " Where ZonaAgenti.idSubAgente =" & txtAgente2.Tag & " AND (substring(Adozioni.CodScuola,3,2)='MM' or substring(Adozioni.CodScuola,3,2)='1M') "

                End If
                sSql = sSql & " GROUP BY IdSubAgente,Adozioni.CodScuola, Comuni.Comune, Scuole.NomeScuola, Province.Provincia, Materie.PRIORITA, Materie.COD, Materie.SIGLA, Adozioni.Classe, Adozioni.Sezione, Editori.SIGLA,Libri.Euro,Libri.CodISBN,Libri.CodOpe"
            End If
            My.Forms.frmInizio.stsProgressBar.PerformStep()
            cmdNet.CommandText = sSql
            ' The timeout is 90 seconds because this first SELECT INTO carries the whole join.
            cmdNet.CommandTimeout = 90
            cmdNet.CommandType = CommandType.Text
            cmdNet.ExecuteNonQuery()


            ' Rows with an empty work code take their ISBN instead, so every row has a CodOpe for
            ' the per-work count in grassetto_.
            sSql = "Update " & NomeTab1 & " Set CodOpe=CodIsbn Where IsNull(CodOpe,'')=''"
            My.Forms.frmInizio.stsProgressBar.PerformStep()
            cmdNet.CommandTimeout = 90
            cmdNet.CommandText = sSql
            cmdNet.CommandType = CommandType.Text
            cmdNet.ExecuteNonQuery()


            sSql = "IF  EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'" & NomeTab & "') AND type in (N'U'))"
            sSql = sSql & "DROP TABLE " & NomeTab & ";"
            ' Regrouping without Euro, CodISBN and idSubAgente merges rows that differ only in
            ' those columns. For example, two ISBNs with the same CodOpe in the same school, class
            ' and section become one row.
            sSql = sSql & " SELECT CodScuola, Comune, NomeScuola, Provincia, PRIORITA, COD, Materie_SIGLA, Classe, Sezione, Editori_SIGLA ,Annullato ,CodOpe Into " & NomeTab
            sSql = sSql & " From  " & NomeTab1
            sSql = sSql & " Group By CodScuola, Comune, NomeScuola, Provincia, PRIORITA, COD, Materie_SIGLA, Classe, Sezione, Editori_SIGLA ,Annullato ,CodOpe"
            My.Forms.frmInizio.stsProgressBar.PerformStep()
            cmdNet.CommandTimeout = 90
            cmdNet.CommandText = sSql
            cmdNet.CommandType = CommandType.Text
            cmdNet.ExecuteNonQuery()


            'Vado a Cercare i testi Alternativi e Allievi Obbligatori
            sSql = "IF  EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'" & NomeTab & "_Duplicati') AND type in (N'U'))"
            ' The copy holds the rows the loop below checks: Cod 100048 in any class, 100333 only
            ' in class 1, 100334 only in class 2 and 100335 only in class 3.
            sSql = sSql & "DROP TABLE " & NomeTab & "_Duplicati;"
            sSql = sSql & " SELECT * INTO " & NomeTab & "_Duplicati"
            sSql = sSql & " From " & NomeTab
            sSql = sSql & " Where"
            sSql = sSql & " (Cod=100048 and isnull(Annullato,'')<>'S')"
            sSql = sSql & " or"
            sSql = sSql & " (Cod=100333 and isnull(Annullato,'')<>'S' And Classe=1)"
            sSql = sSql & " or"
            sSql = sSql & " (Cod=100334 and isnull(Annullato,'')<>'S' And Classe=2)"
            sSql = sSql & " or"
            sSql = sSql & " (Cod=100335 and isnull(Annullato,'')<>'S' And Classe=3)"

            My.Forms.frmInizio.stsProgressBar.PerformStep()
            cmdNet.CommandTimeout = 90
            cmdNet.CommandText = sSql
            cmdNet.CommandType = CommandType.Text
            cmdNet.ExecuteNonQuery()

            My.Forms.frmInizio.stsProgressBar.PerformStep()
            cmdNet.CommandText = "Select Count(*) From " & NomeTab & "_Duplicati"
            cmdNet.CommandType = CommandType.Text
            ' The row count sizes the progress bar for one step per row of the loop.
            NumRecordUno = cmdNet.ExecuteScalar
            ImpostaprgBar(NumRecordUno)
            cmdNet.CommandTimeout = 90
            cmdNet.CommandText = "Select * From " & NomeTab & "_Duplicati"
            cmdNet.CommandType = CommandType.Text
            ' The reader keeps cnn busy while it is open, so the updates inside the loop run on
            ' the second connection, cnn2.
            dr = cmdNet.ExecuteReader
            ' Exit Sub inside Try still runs Finally, which closes the reader and both
            ' connections. The ImpostaprgBar(0) after End Try is skipped.
            If Not dr.HasRows Then
                MsgBox("Attenzione! Non esistono adozioni per i dati selezionati.", MsgBoxStyle.Information, "Messaggio...")
                Me.Cursor = Cursors.Default
                If cnn.State = ConnectionState.Open Then
                    cnn.Close()
                End If
                Exit Sub
            Else
                cnn2.Open()
                While dr.Read

                    ' The reader walks the _Duplicati copy, which was taken before any update, so
                    ' marks written to TabMamm_ by this loop are not seen by later rows.
                    My.Forms.frmInizio.stsProgressBar.PerformStep()
                    Classe = dr("Classe")
                    Sezione = dr("Sezione")
                    Cod = dr("Cod")
                    CodScuola = dr("CodScuola")
                    Annullato = dr("Annullato")
                    sSql = ""
                    ' A row with one of the four codes marks the rows of the other three codes in
                    ' the same school, class and section as Annullato 'S'. For example, a 100333
                    ' row in class 1, section A of school X marks the 100048, 100334 and 100335
                    ' rows of X/1/A.
                    If Cod = 100048 And Annullato <> "S" Then
                        sSql = "Update " & NomeTab & " Set Annullato='S' Where CodScuola=@CodScuola And Classe=@Classe And Sezione=@Sezione And Cod in (100333,100334,100335);"
                    End If

                    If Cod = 100333 And Annullato <> "S" Then
                        If Val(Classe) = 1 Then
                            sSql = "Update " & NomeTab & " Set Annullato='S' Where CodScuola=@CodScuola And Classe=@Classe And Sezione=@Sezione And Cod in (100048,100334,100335);"
                        End If
                    End If

                    If Cod = 100334 And Annullato <> "S" Then
                        If Val(Classe) = 2 Then
                            sSql = "Update " & NomeTab & " Set Annullato='S' Where CodScuola=@CodScuola And Classe=@Classe And Sezione=@Sezione And Cod in (100048,100333,100335);"
                        End If
                    End If

                    If Cod = 100335 And Annullato <> "S" Then
                        If Val(Classe) = 3 Then
                            sSql = "Update " & NomeTab & " Set Annullato='S' Where CodScuola=@CodScuola And Classe=@Classe And Sezione=@Sezione And Cod In (100048,100333,100334);"
                        End If
                    End If
                    ' sSql stays empty for rows that match no rule, so no command is sent for
                    ' them.
                    If Trim(sSql) <> "" Then
                        cmdNet2.CommandTimeout = 120
                        cmdNet2.Connection = cnn2
                        cmdNet2.CommandText = sSql
                        cmdNet2.CommandType = CommandType.Text
                        ' cmdNet2 is reused for every row. Without clearing, AddWithValue would
                        ' add a second set of parameters with the same names.
                        cmdNet2.Parameters.Clear()
                        cmdNet2.Parameters.AddWithValue("@CodScuola", CodScuola)
                        cmdNet2.Parameters.AddWithValue("@Classe", Classe.ToString)
                        cmdNet2.Parameters.AddWithValue("@Sezione", Sezione)
                        cmdNet2.ExecuteNonQuery()
                    End If
                End While
                dr.Close()
                cnn2.Close()
            End If


            ImpostaprgBar(3)

            ' After the marked rows are deleted, the surviving class-specific codes are recoded to
            ' 100048 with subject 'MAT', so they fall into the same groups as 100048 in the count
            ' step.
            sSql = "Delete From " & NomeTab & " Where Annullato='S';"
            sSql = sSql & "Update " & NomeTab & " Set Cod=100048,Materie_Sigla='MAT' Where Cod in (100333,100334,100335);"
            My.Forms.frmInizio.stsProgressBar.PerformStep()
            cmdNet.CommandTimeout = 120
            cmdNet.CommandText = sSql
            cmdNet.CommandType = CommandType.Text
            cmdNet.ExecuteNonQuery()

            sSql = "IF  EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'grassetto_" & NomeTab & "') AND type in (N'U'))"
            sSql = sSql & "DROP TABLE grassetto_" & NomeTab & ";"
            ' NumOpere counts the rows per school, code, section, publisher and work. Classe is
            ' not part of the key, so one work adopted in classes 1, 2 and 3 of section A gives
            ' NumOpere 3 and Contatore 1, because the count is above 2.
            sSql = sSql & "SELECT DISTINCT CodScuola, COD, Materie_SIGLA, Sezione, Editori_SIGLA, CodOpe,count(CodOpe) as NumOpere,Contatore=(Case When count(CodOpe)>2 then 1 else 0 end )"
            sSql = sSql & " Into grassetto_" & NomeTab
            sSql = sSql & " From " & NomeTab
            sSql = sSql & " group by CodScuola, COD, Materie_SIGLA, Sezione, Editori_SIGLA, CodOpe"

            My.Forms.frmInizio.stsProgressBar.PerformStep()
            cmdNet.CommandTimeout = 120
            cmdNet.CommandText = sSql
            cmdNet.CommandType = CommandType.Text
            cmdNet.ExecuteNonQuery()

            'Creating index
            sSql = "CREATE INDEX NuovoIndice ON grassetto_" & NomeTab & " (CodScuola, COD, Materie_SIGLA, Sezione,CodOpe);"
            My.Forms.frmInizio.stsProgressBar.PerformStep()
            cmdNet.CommandTimeout = 90
            cmdNet.CommandText = sSql
            cmdNet.CommandType = CommandType.Text
            cmdNet.ExecuteNonQuery()

            ' Joins each TabMamm_ row to its grassetto_ counts on school, code, section and
            ' publisher sigla. SiglaEd is the publisher sigla in upper case when NumOpere is above
            ' 2 and in lower case otherwise. It gets the prefix "S-" for Cod 100082 and "T-" for
            ' Cod 100355, so NumOpere 3, sigla "abc" and Cod 100082 give "S-ABC".
            sSql = "SELECT DISTINCT " & NomeTab & ".*,grassetto_" & NomeTab & ".NumOpere,"
            sSql = sSql & " SiglaEd=(Case When %2.NumOpere>2 Then "
            sSql = sSql & "          (case when %1.Cod=100082 Then 'S-'+upper(%1.Editori_Sigla) else (case when %1.Cod=100355 Then 'T-'+upper(%1.Editori_Sigla) else  upper(%1.Editori_Sigla) end) end) "
            sSql = sSql & " else"
            sSql = sSql & "          (case when %1.Cod=100082 Then 'S-'+lower(%1.Editori_Sigla) else (case when %1.Cod=100355 Then 'T-'+lower(%1.Editori_Sigla) else  lower(%1.Editori_Sigla) end) end) end)"
            ' On the first tab the result is stored with INTO qryMamm_ and sorted. On the second
            ' tab the statement stays a plain SELECT, which CreateView receives together with the
            ' object name.
            If schede.SelectedIndex = 0 Then
                sSql = sSql & " Into qryMamm_" & Utente.idUtente
            End If
            sSql = sSql & " FROM %1 INNER JOIN %2 ON (%1.Editori_SIGLA = %2.Editori_SIGLA) AND (%1.Sezione = %2.Sezione) AND (%1.COD = %2.COD) AND (%1.CodScuola = %2.CodScuola)"
            sSql = sSql & " where %1.Materie_Sigla <> ''"
            If schede.SelectedIndex = 0 Then
                sSql = sSql & " Order by CodScuola,Classe,Sezione,Priorita,Materie_Sigla"
            End If
            ' %1 and %2 are written as placeholders and replaced only after the whole statement is
            ' assembled.
            sSql = Replace(sSql, "%1", NomeTab)
            sSql = Replace(sSql, "%2", "grassetto_" & NomeTab)


            Me.Cursor = Cursors.Default

            If schede.SelectedIndex = 0 Then
                ' qryMamm_ is dropped before the SELECT INTO recreates it, because SELECT INTO
                ' needs a target that does not exist.
                modPrivato.EseguiComandoSql(cnn, "Drop Table qryMamm_" & Utente.idUtente)
                modPrivato.EseguiComandoSql(cnn, sSql)

                ' A row count of 0 shows a message and leaves through Finally, so no empty report
                ' is opened.
                NumRecord = modPrivato.EseguiScalarSql(cnn, "Select count(*) From qryMamm_" & Utente.idUtente)


                If NumRecord = 0 Then
                    MsgBox("Attenzione!Nessun record presente", vbCritical Or vbOKOnly, "Messaggio...")
                    Exit Sub
                End If
                Me.Cursor = Cursors.Default
                ' The detail report is previewed with FlagStampa 0 and no title.
                Esegui_Stampa(0, "rptMamm.rpt", "")
            Else
                ' NumRecord is read right after this call as the row count of the new qryMamm_
                ' object.
                modPrivato.CreateView(sSql, "qryMamm_" & Utente.idUtente, NumRecord)

                If NumRecord = 0 Then
                    MsgBox("Attenzione!Nessun record presente", vbCritical Or vbOKOnly, "Messaggio...")
                    Exit Sub
                End If
                ' Builds an OR list from the checked subjects. Checking items "A" and "B" gives "
                ' Materie_Sigla='A' OR  Materie_Sigla='B' OR ".
                For Count = 0 To lstMaterie.Items.Count - 1
                    If lstMaterie.GetItemChecked(Count) Then
                        SiglaMaterie = SiglaMaterie & " Materie_Sigla='" & lstMaterie.Items.Item(Count).ToString & "' OR "
                    End If
                Next

                ' With no subject checked the method stops before any summary is built.
                If Trim(SiglaMaterie) = "" Then
                    MsgBox("Attenzione! Selezionare almeno una Materia", vbCritical Or vbOKOnly, "Messaggio...")
                    Exit Sub
                End If

                ' The string starts and ends with a space, so Trim shortens it by 2, and
                ' subtracting 2 more removes the final " OR ". The example above becomes "(
                ' Materie_Sigla='A' OR  Materie_Sigla='B')".
                SiglaMaterie = "(" & Mid(SiglaMaterie, 1, Len(Trim(SiglaMaterie)) - 2) & ")"

                ' Agent summary. It keeps only rows with NumOpere of at least 3 and the checked
                ' subjects, for the chosen agent when txtAgente2.Tag is above 0, and otherwise for
                ' every agent found in ZonaAgenti.
                If rdRiepilogo.SelectedIndex = 0 Then
                    If Val(txtAgente2.Tag) > 0 Then
                        sSql = "SELECT ZonaAgenti.IdSubAgente, (AnagraficaSubAgente.Cognome + ' ' +  AnagraficaSubAgente.Nome) As SocioAlnerel, %1.Provincia, %1.Comune, %1.Priorita, %1.Materie_SIGLA, Materie.Descri, %1.CodScuola, Scuole.NomeScuola, %1.Sezione"
                        sSql = sSql & " FROM (((%1 LEFT JOIN Scuole ON %1.CodScuola = Scuole.CodScuola) INNER JOIN ZonaAgenti ON %1.CodScuola = ZonaAgenti.CodMeccanografico) INNER JOIN AnagraficaSubAgente ON ZonaAgenti.IdSubAgente = AnagraficaSubAgente.Id) LEFT JOIN Materie ON %1.COD = Materie.COD"
                        sSql = sSql & " WHERE (((%1.NumOpere)>=3) and ZonaAgenti.idSubAgente=" & Val(txtAgente2.Tag) & " And " & SiglaMaterie & ")"
                        sSql = sSql & " GROUP BY ZonaAgenti.IdsubAgente, AnagraficaSubAgente.Cognome, AnagraficaSubAgente.Nome, %1.Provincia, %1.Comune, %1.PRIORITA, %1.Materie_SIGLA, Materie.DESCRI, %1.CodScuola, Scuole.NomeScuola, %1.Sezione"
                        sSql = Replace(sSql, "%1", "qryMamm_" & Utente.idUtente)
                    Else
                        sSql = "SELECT ZonaAgenti.IdSubAgente, (AnagraficaSubAgente.Cognome + ' ' +  AnagraficaSubAgente.Nome) As SocioAlnerel, %1.Provincia, %1.Comune, %1.Priorita, %1.Materie_SIGLA, Materie.DESCRI, %1.CodScuola, Scuole.NomeScuola, %1.Sezione"
                        sSql = sSql & " FROM (((%1 LEFT JOIN Scuole ON %1.CodScuola = Scuole.CodScuola) INNER JOIN ZonaAgenti ON %1.CodScuola = ZonaAgenti.CodMeccanografico) INNER JOIN AnagraficaSubAgente ON ZonaAgenti.IdSubAgente = AnagraficaSubAgente.Id) LEFT JOIN Materie ON %1.COD = Materie.COD"
                        sSql = sSql & " WHERE (((%1.NumOpere)>=3) And " & SiglaMaterie & ")"
                        sSql = sSql & " GROUP BY ZonaAgenti.IdSubAgente, AnagraficaSubAgente.Cognome, AnagraficaSubAgente.Nome, %1.Provincia, %1.Comune, %1.PRIORITA, %1.Materie_SIGLA, Materie.DESCRI, %1.CodScuola, Scuole.NomeScuola, %1.Sezione"
                        sSql = Replace(sSql, "%1", "qryMamm_" & Utente.idUtente)
                    End If

                    ' The summary is written to qryMammRiep_ with the user suffix, which is the
                    ' name the summary report tables are pointed to.
                    CreateView(sSql, "qryMammRiep_" & Utente.idUtente, NumRecord)

                    If NumRecord = 0 Then
                        MsgBox("Attenzione!Nessun record presente", vbCritical Or vbOKOnly, "Messaggio...")
                        Exit Sub
                    End If

                    Me.Cursor = Cursors.Default
                    Esegui_Stampa(0, "rptMammRiepZona.rpt", "STAMPA CAMBI X AGENTE")
                ElseIf rdRiepilogo.SelectedIndex = 2 Then
                    'Effettua il Riepilogo per Provincia
                    sSql = "SELECT Province.NomeProvincia as Provincia, %1.Comune, %1.PRIORITA, %1.Materie_SIGLA, Materie.DESCRI, %1.CodScuola, Scuole.NomeScuola, %1.Sezione"
                    sSql = sSql & " FROM ((%1 LEFT JOIN Scuole ON %1.CodScuola = Scuole.CodScuola) LEFT JOIN Materie ON %1.Cod = Materie.Cod) INNER JOIN Province ON %1.Provincia = Province.Provincia"
                    ' The province is matched by the code text shown in txtPr2 against the
                    ' Provincia column, not by the id kept in its Tag. Quotes in the text are
                    ' doubled.
                    sSql = sSql & " Where (((%1.NumOpere) >= 3)) And %1.Provincia='" & Replace(Trim(txtPr2.Text), "'", "''") & "' And " & SiglaMaterie
                    sSql = sSql & " GROUP BY Province.NomeProvincia, %1.Comune, %1.Priorita, %1.Materie_SIGLA, Materie.DESCRI, %1.CodScuola, Scuole.NomeScuola, %1.Sezione"
                    sSql = Replace(sSql, "%1", "qryMamm_" & Utente.idUtente)

                    CreateView(sSql, "qryMammRiep_" & Utente.idUtente, NumRecord)

                    If NumRecord = 0 Then
                        MsgBox("Attenzione!Nessun record presente", vbCritical Or vbOKOnly, "Messaggio...")
                        Exit Sub
                    End If

                    Me.Cursor = Cursors.Default
                    Esegui_Stampa(0, "rptMammRiepPr.rpt", "STAMPA CAMBI X PROVINCIA")
                ElseIf rdRiepilogo.SelectedIndex = 1 Then
                    sSql = "SELECT Province.NomeProvincia as Provincia, %1.Comune, %1.PRIORITA, %1.Materie_SIGLA, Materie.DESCRI, %1.CodScuola, Scuole.NomeScuola, %1.Sezione"
                    sSql = sSql & " FROM ((%1 LEFT JOIN Scuole ON %1.CodScuola = Scuole.CodScuola) LEFT JOIN Materie ON %1.Cod = Materie.Cod) INNER JOIN Province ON %1.Provincia = Province.Provincia"
                    ' The town is matched by the name shown in txtComune2, with the same NumOpere
                    ' and subject conditions as the province summary.
                    sSql = sSql & " Where (((%1.NumOpere) >= 3)) And Comune='" & Replace(Trim(txtComune2.Text), "'", "''") & "' And " & SiglaMaterie
                    sSql = sSql & " GROUP BY Province.NomeProvincia, %1.Comune, %1.Priorita, %1.Materie_SIGLA, Materie.DESCRI, %1.CodScuola, Scuole.NomeScuola, %1.Sezione"
                    sSql = Replace(sSql, "%1", "qryMamm_" & Utente.idUtente)

                    CreateView(sSql, "qryMammRiep_" & Utente.idUtente, NumRecord)

                    If NumRecord = 0 Then
                        MsgBox("Attenzione!Nessun record presente", vbCritical Or vbOKOnly, "Messaggio...")
                        Exit Sub
                    End If

                    Me.Cursor = Cursors.Default
                    Esegui_Stampa(0, "rptMammRiepComune.rpt", "STAMPA CAMBI X COMUNE")
                End If
            End If
            
        Catch ex As Exception
            ' The connections are also closed in Finally, so the check here only repeats that step
            ' early.
            MsgBox("Errore:" & ex.Message, MsgBoxStyle.Critical, "Attenzione...")
            If cnn.State = ConnectionState.Open Then
                cnn.Close()
            End If
        Finally
            ' dr is still Nothing when the failure happens before ExecuteReader. It is left open
            ' by the early exits that pass through this block.
            If dr IsNot Nothing AndAlso Not dr.IsClosed Then
                dr.Close()
            End If
            ' Close on a SqlConnection that was never opened does nothing, so both connections can
            ' be closed without checking their state.
            cnn2.Close()
            cnn.Close()
        End Try
        ' The progress bar is reset only when the method runs past End Try. Exit Sub paths inside
        ' Try skip this line.
        ImpostaprgBar(0)
    End Sub

    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click

        ' FlagStampa 0 sends every report to the preview form.
        Crea_Tabella_Mamm(0)

    End Sub

    ''' <summary>
    ''' Loads a Crystal Reports file from PercorsoReport, fills its header formulas, and points
    ''' every table at the database for the current year and at the tables that belong to the user.
    ''' It then previews the report modally or prints it. The report is closed and disposed in
    ''' Finally, which for a preview runs only after the modal preview form is closed.
    ''' </summary>
    Private Sub Esegui_Stampa(ByVal FlagStampa As Int32, ByVal NomeReport As String, ByVal Titolo As String)
        Dim ConInfo As CrystalDecisions.Shared.ConnectionInfo
        Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim MyCryTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim TableLogOnInfo As New CrystalDecisions.Shared.TableLogOnInfo
        Dim CryTables As CrystalDecisions.CrystalReports.Engine.Tables
        Dim sPath As String

        sPath = PercorsoReport & "\" & NomeReport
        Try
            Report.Load(sPath)

            ' Formula fields take Crystal formula text, so each value is wrapped in single quotes
            ' to make it a string literal.
            Report.DataDefinition.FormulaFields("Versione").Text = "'Rel. " & Application.ProductVersion & "'"
            Report.DataDefinition.FormulaFields("RagioneSociale").Text = "'" & Apici(Agenzia.Ragionesociale) & "'"
            Report.DataDefinition.FormulaFields("Titolo").Text = "'" & Titolo & "'"
            ' + binds tighter than &, so AnnoSociale + 1 is added as a number before it is joined
            ' into the string that shows the year and the following year.
            Report.DataDefinition.FormulaFields("AnnoGestione").Text = "'A.S. " & AnnoSociale & "/" & AnnoSociale + 1 & "'"
            ConInfo = New CrystalDecisions.Shared.ConnectionInfo

            With ConInfo
                .ServerName = Serverdb
                ' There is one database per year, named Nomedb followed by an underscore and
                ' AnnoSociale.
                .DatabaseName = Nomedb & "_" & AnnoSociale.ToString
                .UserID = Userdb
                .Password = PasswordDB
            End With

            CryTables = Report.Database.Tables
            For Each MyCryTable In CryTables
                TableLogOnInfo = MyCryTable.LogOnInfo
                TableLogOnInfo.ConnectionInfo = ConInfo
                MyCryTable.ApplyLogOnInfo(TableLogOnInfo)
                ' Keeps only the part of the location after its last dot and replaces "_0" with
                ' the user suffix. For user 15, a location ending in ".qryMammRiep_0" becomes
                ' "<database>.dbo.qryMammRiep_15".
                MyCryTable.Location = ConInfo.DatabaseName & ".dbo." & Replace(MyCryTable.Location.Substring(MyCryTable.Location.LastIndexOf(".") + 1), "_0", "_" & Utente.idUtente.ToString)
            Next

            ' 0 shows the preview dialog. Any other value prints A4 portrait on deviceName with
            ' NumCopieStampa copies.
            If FlagStampa = 0 Then
                My.Forms.frmPreview.rptViewer.ReportSource = Report
                My.Forms.frmPreview.rptViewer.Show()
                My.Forms.frmPreview.ShowDialog()
            Else
                Report.PrintOptions.PrinterName = deviceName
                Report.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                Report.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
                Report.PrintToPrinter(NumCopieStampa, False, 0, 0)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        Finally
            Report.Close()
            Report.Dispose()
        End Try

    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        ' Clears every input and subject check so a new selection can start.
        Pulisci_Campi()
    End Sub

    Private Sub XfrmCambi_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Every resize puts the window back to Normal, so it cannot stay maximized or minimized.
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Text and Tag are emptied, since Crea_Tabella_Mamm reads Tag for province, town and agent.
    ''' </summary>
    Private Sub Pulisci_Campi()
        Dim oControl As Windows.Forms.Control
        Dim oTextBox As DevExpress.XtraEditors.TextEdit
        Dim Count As Integer
        

        ' Tag is set to Nothing so that the CLng and Val tests in the lookups and in
        ' Crea_Tabella_Mamm read it as 0.
        For Each oControl In grpStampaMAMM.Controls
            If TypeOf oControl Is DevExpress.XtraEditors.TextEdit Then
                oTextBox = oControl
                oTextBox.Text = ""
                oTextBox.Tag = Nothing
            End If
        Next

        For Each oControl In grpRiepiloghi.Controls
            If TypeOf oControl Is DevExpress.XtraEditors.TextEdit Then
                oTextBox = oControl
                oTextBox.Text = ""
                oTextBox.Tag = Nothing
            End If
        Next

        ' Unchecks all subjects, so the second-tab summaries need at least one new check before
        ' they run.
        For Count = 0 To lstMaterie.Items.Count - 1
            lstMaterie.SetItemCheckState(Count, CheckState.Unchecked)
        Next
    End Sub


    ''' <summary>
    ''' Checks a typed school code with Trova_Scuola. A match shows the school name returned in
    ''' cDescrizione; an unknown code clears both fields and puts focus back on the code.
    ''' </summary>
    Private Sub txtCodScuola_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodScuola.Validated
        Dim cDescrizione As String = ""
        If txtCodScuola.Text.ToString.Trim <> "" Then
            If Trova_Scuola(txtCodScuola.Text, cDescrizione) = False Then
                MsgBox("Scuola non presente in archivio o codice meccanografico errato.", MsgBoxStyle.Critical, "Medssaggio...")
                txtCodScuola.Text = ""
                txtDescScuola.Text = ""
                txtCodScuola.Focus()
            Else
                txtDescScuola.Text = cDescrizione
            End If
        End If
    End Sub

    Private Sub txtCodScuola_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodScuola.EditValueChanged

    End Sub

End Class
