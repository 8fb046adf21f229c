' Builds the filter section of a commission-report form: fixed rows of province, subject,
' publisher, school-type and ISBN filters, plus buttons that append more rows at run time. Each
' filter kind keeps a counter of its highest row number, and rows are found by name as prefix plus
' number inside their panel. AggiungiControllo copies the geometry of the current last row 22
' pixels lower and advances the counter, and the Carica* query builders then fill the new combo.
' Ripristina_Campi reverses this down to the three starting rows. Printing is allowed only after a
' real sub-agent is chosen.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraEditors.Controls

Partial Public Class XfrmStampaProvvigioni
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnAddDisciplina_Click(sender As System.Object, e As System.EventArgs) Handles btnAddDisciplina.Click
        CaricaControlloDisciplina()
    End Sub

    ''' <summary>
    ''' Appends one subject filter row and fills it from CaricaDisciplina. The counter is read after
    ''' AggiungiControllo, because that call has already advanced it to the new row's number.
    ''' </summary>
    Private Sub CaricaControlloDisciplina()
        Dim NomeDisciplina As String = "cmbDisciplina"
        AggiungiControllo(ContatoreDisciplina, NomeDisciplina, "rdTipoDisciplina", pnlDisciplina)

        Dim Combo As ComboBox = pnlDisciplina.Controls.Item(NomeDisciplina & ContatoreDisciplina)
        modPrivato.LoadCombo(Combo, "Disciplina", CaricaDisciplina, "Disciplina", "")
        ' Index 0 is the '+ Selezionare' placeholder row that every Carica* query puts in with
        ' UNION ALL, so new rows start unselected.
        Combo.SelectedIndex = 0

        'Visualizzo il totale delle discipline
        lblTotDiscipline.Text = "N° Filtri: (" & ContatoreDisciplina & ")"

    End Sub
    ''' <summary>
    ''' Runs on every activation, not only the first, so parameters are reloaded each time the user
    ''' returns to the form.
    ''' </summary>
    Private Sub XfrmStampaProvvigioni_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        CaricaParametri()
    End Sub
    Private Sub XfrmStampaProvvigioni_DoubleClick(sender As Object, e As System.EventArgs) Handles Me.DoubleClick
    End Sub

    ''' <summary>
    ''' The open-child counter goes down only when this form closes by itself. When the MDI parent
    ''' is closing, the counter is left as it is.
    ''' </summary>
    Private Sub XfrmStampaProvvigioni_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason <> CloseReason.MdiFormClosing Then
            m_ChildFormNumber -= 1
        End If
    End Sub

    Private Sub XfrmStampaProvvigioni_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0
        Dim AddApex As String = Nothing
        ' Without a working connection none of the combo queries can run, so the form closes
        ' before loading anything.
        If TestConnessione() = False Then
            Me.Close()
            Exit Sub
        End If

        Try

            'Combo per caricare le Provincie in Anagrafica 
            modPrivato.LoadCombo(cmbProvincia1, "NomeProvincia", CaricaProvince, "NomeProvincia", "IdProvincia")
            ' The three designer rows per filter are filled one by one. Their number suffixes 1 to
            ' 3 match the starting counter value of 3 that Ripristina_Campi restores.
            cmbProvincia1.SelectedIndex = 0
            modPrivato.LoadCombo(cmbProvincia2, "NomeProvincia", CaricaProvince, "NomeProvincia", "IdProvincia")
            cmbProvincia2.SelectedIndex = 0
            modPrivato.LoadCombo(cmbProvincia3, "NomeProvincia", CaricaProvince, "NomeProvincia", "IdProvincia")
            cmbProvincia3.SelectedIndex = 0

            'Combo per caricare le Discipline in Anagrafica
            modPrivato.LoadCombo(cmbDisciplina1, "Disciplina", CaricaDisciplina, "Disciplina", "")
            cmbDisciplina1.SelectedIndex = 0
            modPrivato.LoadCombo(cmbDisciplina2, "Disciplina", CaricaDisciplina, "Disciplina", "")
            cmbDisciplina2.SelectedIndex = 0
            modPrivato.LoadCombo(cmbDisciplina3, "Disciplina", CaricaDisciplina, "Disciplina", "")
            cmbDisciplina3.SelectedIndex = 0

            'Combo per caricare gli Editori in Anagrafica
            modPrivato.LoadCombo(cmbEditore1, "Editori", CaricaEditori, "Editore", "CodEd")
            cmbEditore1.SelectedIndex = 0
            modPrivato.LoadCombo(cmbEditore2, "Editori", CaricaEditori, "Editore", "CodEd")
            cmbEditore2.SelectedIndex = 0
            modPrivato.LoadCombo(cmbEditore3, "Editori", CaricaEditori, "Editore", "CodEd")
            cmbEditore3.SelectedIndex = 0


            'Combo per caricare la Tipologia scuole in Anagrafica
            modPrivato.LoadCombo(cmbTipoScuola1, "TipiScuola", CaricaTipiScuole, "DescTipoScuola", "")
            cmbTipoScuola1.SelectedIndex = 0
            modPrivato.LoadCombo(cmbTipoScuola2, "TipiScuola", CaricaTipiScuole, "DescTipoScuola", "")
            cmbTipoScuola2.SelectedIndex = 0
            modPrivato.LoadCombo(cmbTipoScuola3, "TipiScuola", CaricaTipiScuole, "DescTipoScuola", "")
            cmbTipoScuola3.SelectedIndex = 0

            ' Value 0 is kept for the placeholder. Only sub-agents that appear in ZonaAgenti are
            ' listed, with null names turned into empty text so the concatenation is not null.
            AddApex = "Select 0 as id,'+ Selezionare un sub-Agente ' as Agente union All " & _
                      "SELECT AnagraficaSubAgente.Id,(isnull(AnagraficaSubAgente.Cognome,'') + ' ' + isnull(AnagraficaSubAgente.Nome,'')) as Agente"
            AddApex = AddApex & " FROM AnagraficaSubAgente Where AnagraficaSubAgente.Id in (Select Distinct idSubAgente from ZonaAgenti) order by agente "


            'Combo per caricare i sub-Agenti
            modPrivato.LoadCombo(cmbAgente, "Agenti", AddApex, "Agente", "Id")

        Catch ex As Exception
            ' Any failure while filling combos is only reported. Loading then goes on, so the
            ' table name and the sub-agent setup below still run.
            MsgBox("Errore:" & ex.Message)
        End Try


        'Estraggo il nome della tabella Adozioni che ha per prefisso come suffisso l'IDUtente
        tmpAdozioni = "[" & Utente.idUtente & "_Adozioni]"


        ' Reloads the sub-agent combo with the same query, outside the Try, so an error here is
        ' not caught by the handler above.
        modPrivato.LoadCombo(cmbAgente, "Agenti", AddApex, "Agente", "Id")

        'Se non è l'amministratore visualizzo: la mia ANAG + i settori.

        If Utente.TipoUtente <> TipoUtente.Amministratore Then

            ' For non-administrators the combo is set to the user's own id and then locked. This
            ' only selects a row if that id is among the listed sub-agent ids.
            cmbAgente.SelectedValue = Utente.idUtente
            ' Non-admin users cannot choose another sub-agent; only the administrator can.
            cmbAgente.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Returns only a text column, which is why callers pass an empty value member. The placeholder
    ''' and the real rows are told apart only by their text.
    ''' </summary>
    Private Function CaricaTipiScuole() As String
        Return "Select '+ Selezionare Tipo Scuola ' as DescTipoScuola union All " & _
                     "SELECT DescTipoScuola FROM TipiScuola Order By DescTipoScuola"

    End Function

    ''' <summary>
    ''' The placeholder uses CodEd 0, and real publishers with code 0 are filtered out, so 0 always
    ''' means that no publisher was chosen. Only publishers referenced in AgenzieProvince are
    ''' offered.
    ''' </summary>
    Private Function CaricaEditori() As String
        Return "Select 0 as CodEd,'+ Selezionare Editore ' as Editore union All " & _
                     "SELECT Distinct Cast(CodEd as int) as CodEd,Editore FROM Editori where Cast(CodEd as int)<>0 and cast(CodEd as int) in " & _
                     "(Select Distinct CodEd from AgenzieProvince) " & _
                     "Order By Editore"
    End Function

    ''' <summary>
    ''' Lists the distinct provinces linked to the current agency, with 0 as the placeholder id. The
    ''' ORDER BY applies to the whole UNION, so where the placeholder lands depends on how its
    ''' leading '+' sorts against the names.
    ''' </summary>
    Private Function CaricaProvince() As String
        Dim AddApex As String

        'A.Caricamento delle Provincie per: 
        AddApex = "Select 0 as idProvincia,'+ Selezionare Provincia ' as NomeProvincia union All " & _
                      "SELECT DISTINCT Province.IDProvincia, Province.NomeProvincia"
        AddApex = AddApex & " FROM AgenzieProvince INNER JOIN Province ON AgenzieProvince.IdProvincia = Province.IDProvincia"
        AddApex = AddApex & " Where AgenzieProvince.IdAgenzia =" & Agenzia.IdAgenzia
        AddApex = AddApex & " Order By NomeProvincia"
        Return AddApex
    End Function

    ''' <summary>
    ''' Subjects come from the distinct values found in Adozioni rather than from a lookup table, so
    ''' only subjects that already have adoptions appear.
    ''' </summary>
    Private Function CaricaDisciplina() As String
        Dim AddApex As String

        AddApex = "Select '+ Selezionare Disciplina ' as Disciplina union All " & _
                      "SELECT DISTINCT Adozioni.Disciplina"
        AddApex = AddApex & " FROM Adozioni"
        AddApex = AddApex & " Order By Disciplina"
        Return AddApex
    End Function
    ''' <summary>
    ''' Contatore is ByRef because this method advances the caller's counter. The row numbered by
    ''' the incoming value must already exist, since its combo and radio group give the new row's
    ''' size and position. If either is missing, the lookup returns Nothing and reading its Size
    ''' throws.
    ''' </summary>
    Private Sub AggiungiControllo(ByRef Contatore As Integer, NomeCombo As String, NomeRd As String, NomePnl As Panel)
        Dim Combo As New ComboBox()
        Dim label As New Label()
        Dim rdGroup As DevExpress.XtraEditors.RadioGroup
        Dim txt As New TextBox()
        rdGroup = New DevExpress.XtraEditors.RadioGroup()

        'Riferimento al Combo posizionato sopra rispetto al nuovo controllo da aggiungere
        'Riferimento alla label con scritto Classe   
        Dim refCombo As ComboBox = NomePnl.Controls.Item(NomeCombo & Contatore)
        ' The label and textbox references are looked up for every panel but are only read in the
        ' pnlTipoScuola branch. On other panels they may be Nothing without harm.
        Dim lblRef As Label = NomePnl.Controls.Item("lblClasse" & Contatore)
        Dim txtRef As TextBox = NomePnl.Controls.Item("txtClasse" & Contatore)
        Dim rdRef As DevExpress.XtraEditors.RadioGroup = NomePnl.Controls.Item(NomeRd & Contatore)


        ' The counter advances before any naming, so the new controls carry the next number.
        ' Example: with Contatore 3 and cmbDisciplina3 at Y 50, this creates cmbDisciplina4 at Y
        ' 72 and leaves the counter at 4.
        Contatore = Contatore + 1

        Combo.Name = NomeCombo & Contatore
        Combo.AutoSize = True
        Combo.Parent = NomePnl
        ' DropDownList stops free typing, so the selection is always one of the query rows.
        Combo.DropDownStyle = ComboBoxStyle.DropDownList
        Combo.Size = New Size(refCombo.Size.Width, refCombo.Size.Height)

        Combo.Location = New Point(refCombo.Location.X, refCombo.Location.Y + 22)
        NomePnl.Controls.Add(Combo)

        'Solo per il combo Scuola creo anche la TextBox della classe
        If NomePnl.Name = "pnlTipoScuola" Then

            label.Name = "lblClasse" & Contatore
            label.AutoSize = True
            label.Text = "Classe"
            label.Parent = NomePnl
            label.Size = New Size(lblRef.Size.Width, lblRef.Size.Height)
            label.Location = New Point(lblRef.Location.X, lblRef.Location.Y + 22)
            NomePnl.Controls.Add(label)

            txt.Name = "txtClasse" & Contatore
            txt.AutoSize = True
            txt.Enabled = True
            txt.Parent = NomePnl
            txt.Size = New Size(txtRef.Size.Width, txtRef.Size.Height)
            txt.Location = New Point(txtRef.Location.X, txtRef.Location.Y + 22)
            NomePnl.Controls.Add(txt)
        End If

        rdGroup.Name = NomeRd & Contatore
        rdGroup.AutoSize = True
        rdGroup.Parent = NomePnl
        rdGroup.Properties.Appearance.BackColor = Color.Transparent
        rdGroup.Properties.Appearance.Options.UseBackColor = True
        rdGroup.Properties.BorderStyle = BorderStyles.NoBorder
        ' Both choices carry Nothing as their value, so a row's choice can only be read by its
        ' index: 0 for Escludi, 1 for Abbatti.
        rdGroup.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Escludi"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abbatti")})

        rdGroup.Size = New Size(rdRef.Size.Width, rdRef.Size.Height)

        rdGroup.Location = New Point(rdRef.Location.X, rdRef.Location.Y + 22)
        NomePnl.Controls.Add(rdGroup)

    End Sub
    Private Sub btnAddProvincia_Click(sender As Object, e As System.EventArgs) Handles btnAddProvincia.Click
        CaricaControlloProvincia()
    End Sub

    ''' <summary>
    ''' Same pattern as the subject filter. The new combo is filled with province names keyed by
    ''' IdProvincia.
    ''' </summary>
    Private Sub CaricaControlloProvincia()
        Dim NomeCombo As String = "cmbProvincia"
        AggiungiControllo(ContatoreProvincia, NomeCombo, "rdTipoProvincia", pnlProvincia)

        Dim Combo As ComboBox = pnlProvincia.Controls.Item(NomeCombo & ContatoreProvincia)
        modPrivato.LoadCombo(Combo, "NomeProvincia", CaricaProvince, "NomeProvincia", "IdProvincia")
        Combo.SelectedIndex = 0

        'Visualizzo il totale delle provincie
        lblTotProvincie.Text = "N° Filtri: (" & ContatoreProvincia & ")"

    End Sub
    Private Sub btnEditori_Click(sender As Object, e As System.EventArgs) Handles btnEditori.Click
        CaricaControlloEditori()
    End Sub
    ''' <summary>
    ''' Same pattern for publishers, keyed by CodEd. This path passes "Editore" as the second
    ''' argument, while the form load passes "Editori".
    ''' </summary>
    Private Sub CaricaControlloEditori()
        Dim NomeEditori As String = "cmbEditore"
        AggiungiControllo(ContatoreEditori, NomeEditori, "rdEditori", pnlEditori)

        Dim Combo As ComboBox = pnlEditori.Controls.Item(NomeEditori & ContatoreEditori)
        modPrivato.LoadCombo(Combo, "Editore", CaricaEditori, "Editore", "CodEd")
        Combo.SelectedIndex = 0

        'Visualizzo il totale degli editori
        lblTotEditori.Text = "N° Filtri: (" & ContatoreEditori & ")"

    End Sub

    Private Sub btnAddScuole_Click(sender As System.Object, e As System.EventArgs) Handles btnAddScuole.Click
        CaricaControlloScuole()
    End Sub
    ''' <summary>
    ''' Same pattern for school types. Here AggiungiControllo also adds the Classe label and
    ''' textbox, because the panel is pnlTipoScuola.
    ''' </summary>
    Private Sub CaricaControlloScuole()
        Dim NomeScuola As String = "cmbTipoScuola"
        AggiungiControllo(ContatoreTipoScuola, NomeScuola, "rdTipoScuola", pnlTipoScuola)

        Dim Combo As ComboBox = pnlTipoScuola.Controls.Item(NomeScuola & ContatoreTipoScuola)
        modPrivato.LoadCombo(Combo, "TipiScuola", CaricaTipiScuole, "DescTipoScuola", "")
        Combo.SelectedIndex = 0

        'Visualizzo il totale delle scuole
        lblTotScuole.Text = "N° Filtri: (" & ContatoreTipoScuola & ")"

    End Sub



    Private Sub btnISBN_Click(sender As System.Object, e As System.EventArgs) Handles btnISBN.Click
        CaricaControlloISBN()
    End Sub
    ''' <summary>
    ''' ISBN rows hold a free-text box instead of a combo, so they cannot go through
    ''' AggiungiControllo. The same copy-and-offset steps are repeated here. txtISBN and rdISBN at
    ''' the current counter must already exist.
    ''' </summary>
    Private Sub CaricaControlloISBN()
        Dim rdGroup As DevExpress.XtraEditors.RadioGroup
        Dim txt As New TextBox()
        rdGroup = New DevExpress.XtraEditors.RadioGroup()

        Dim txtRef As TextBox = pnlISBN.Controls.Item("txtISBN" & ContatoreISBN)
        Dim rdRef As DevExpress.XtraEditors.RadioGroup = pnlISBN.Controls.Item("rdISBN" & ContatoreISBN)

        ContatoreISBN = ContatoreISBN + 1

        txt.Name = "txtISBN" & ContatoreISBN
        txt.AutoSize = True
        txt.Parent = pnlISBN
        txt.Size = New Size(txtRef.Size.Width, txtRef.Size.Height)
        txt.Location = New Point(txtRef.Location.X, txtRef.Location.Y + 22)
        pnlISBN.Controls.Add(txt)


        rdGroup.Name = "rdISBN" & ContatoreISBN
        rdGroup.AutoSize = True
        ' Setting Parent already puts the radio group into pnlISBN.Controls, which is how it ends
        ' up in the panel without an explicit Add.
        rdGroup.Parent = Me.pnlISBN
        rdGroup.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        rdGroup.Properties.Appearance.Options.UseBackColor = True
        rdGroup.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        rdGroup.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() _
            {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Escludi"),
            New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Abbatti")})

        rdGroup.Size = New System.Drawing.Size(rdRef.Size.Width, rdRef.Size.Height)

        rdGroup.Location = New Point(rdRef.Location.X, rdRef.Location.Y + 22)

        'Visualizzo il totale degli ISBN
        lblTotISBN.Text = "N° Filtri: (" & ContatoreISBN & ")"

    End Sub

    Private Sub btnEsci_Click(sender As System.Object, e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub btnNuovo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuovo.Click
        Ripristina_Campi()
    End Sub

    ''' <summary>
    ''' Puts the filter area back to its starting state. Rows added at run time are removed from the
    ''' highest number down to 4, then the counters go back to 3. Example: ContatoreDisciplina 5
    ''' removes rows 5 and 4. A counter of 3 skips its loop.
    ''' </summary>
    Private Sub Ripristina_Campi()
        Dim i As Integer

        For i = ContatoreDisciplina To 4 Step -1
            ' The text and label name arguments are passed but are not read by RemoveControl.
            RemoveControl(i, "txtDis", "cmbDisciplina", "rdTipoDisciplina", "lblDiscipline", pnlDisciplina)
        Next
        For i = ContatoreEditori To 4 Step -1
            RemoveControl(i, "txtEd", "cmbEditore", "rdEditori", "lblEditori", pnlEditori)
        Next
        For i = ContatoreProvincia To 4 Step -1
            RemoveControl(i, "txtPro", "cmbProvincia", "rdTipoProvincia", "lblProvincia", pnlProvincia)
        Next
        For i = ContatoreTipoScuola To 4 Step -1
            RemoveControl(i, "txt", "cmbTipoScuola", "rdTipoScuola", "lblScuola", pnlTipoScuola)
        Next
        For i = ContatoreISBN To 4 Step -1
            RemoveControlISBN(i)
        Next

        'Azzero il contatore dei controlli
        ContatoreDisciplina = 3
        ContatoreProvincia = 3
        ContatoreEditori = 3
        ContatoreTipoScuola = 3
        ContatoreISBN = 3

        'Visualizzo il totale degli ISBN
        lblTotISBN.Text = "N° Filtri: (" & ContatoreISBN & ")"
        lblTotScuole.Text = "N° Filtri: (" & ContatoreTipoScuola & ")"
        lblTotEditori.Text = "N° Filtri: (" & ContatoreEditori & ")"
        lblTotProvincie.Text = "N° Filtri: (" & ContatoreProvincia & ")"
        lblTotDiscipline.Text = "N° Filtri: (" & ContatoreDisciplina & ")"

        ' Rows 1 to 3 are designer controls that are reset rather than removed. Each of them must
        ' exist by name, or the CType result is Nothing and setting SelectedIndex throws.
        For i = 1 To 3
            CType(pnlDisciplina.Controls.Item("cmbDisciplina" & i), ComboBox).SelectedIndex = 0
            CType(pnlEditori.Controls.Item("cmbEditore" & i), ComboBox).SelectedIndex = 0
            CType(pnlProvincia.Controls.Item("cmbProvincia" & i), ComboBox).SelectedIndex = 0
            CType(pnlTipoScuola.Controls.Item("cmbTipoScuola" & i), ComboBox).SelectedIndex = 0

            CType(pnlDisciplina.Controls.Item("rdTipoDisciplina" & i), DevExpress.XtraEditors.RadioGroup).SelectedIndex = 0
            CType(pnlProvincia.Controls.Item("rdTipoProvincia" & i), DevExpress.XtraEditors.RadioGroup).SelectedIndex = 0
            CType(pnlEditori.Controls.Item("rdEditori" & i), DevExpress.XtraEditors.RadioGroup).SelectedIndex = 0


            CType(pnlTipoScuola.Controls.Item("rdTipoScuola" & i), DevExpress.XtraEditors.RadioGroup).SelectedIndex = 0
            CType(pnlTipoScuola.Controls.Item("txtClasse" & i), TextBox).Text = ""
            CType(pnlISBN.Controls.Item("txtISBN" & i), TextBox).Text = ""
            CType(pnlISBN.Controls.Item("rdISBN" & i), DevExpress.XtraEditors.RadioGroup).SelectedIndex = 0
        Next

        numPercentuale.Value = 0
        chkPossesso.Checked = False
        numProvvigioneEE.Value = 0
        numProvvigioneMM.Value = 0
        numProvvigioneSU.Value = 0
        rdTrattenuta.SelectedIndex = 0
        rdTipoAgente.SelectedIndex = 0
        ' After a reset the agent-type choice goes back to its first option and is left disabled.
        rdTipoAgente.Enabled = False

        rdDefiscalizzazione.SelectedIndex = 0


    End Sub
    ''' <summary>
    ''' Removes one row by number from its panel and disposes it. Null checks make a missing control
    ''' a no-op for Dispose, while Controls.Remove tolerates Nothing. Only the school-type panel
    ''' also removes its Classe textbox and label.
    ''' </summary>
    Private Sub RemoveControl(Contatore As Integer, NomeText As String, NomeCombo As String, NomeRd As String, NomeLabel As String, NomePnl As Panel)

        Dim cmbRem As ComboBox = CType(NomePnl.Controls.Item(NomeCombo & Contatore), ComboBox)
        Dim rdRem As DevExpress.XtraEditors.RadioGroup = CType(NomePnl.Controls.Item(NomeRd & Contatore), DevExpress.XtraEditors.RadioGroup)
        NomePnl.Controls.Remove(cmbRem)
        NomePnl.Controls.Remove(rdRem)
        If cmbRem IsNot Nothing Then cmbRem.Dispose()
        If rdRem IsNot Nothing Then rdRem.Dispose()

        'Solo per il combo Scuola rimuovo anche la TextBox della classe
        If NomePnl.Name = "pnlTipoScuola" Then

            Dim txtRem As TextBox = CType(NomePnl.Controls.Item("txtClasse" & Contatore), TextBox)
            Dim lblRem As Label = CType(NomePnl.Controls.Item("lblClasse" & Contatore), Label)
            NomePnl.Controls.Remove(txtRem)
            NomePnl.Controls.Remove(lblRem)
            If txtRem IsNot Nothing Then txtRem.Dispose()
            If lblRem IsNot Nothing Then lblRem.Dispose()
        End If


    End Sub
    ''' <summary>
    ''' The ISBN equivalent of RemoveControl, covering the textbox and radio group of one row.
    ''' </summary>
    Private Sub RemoveControlISBN(Contatore As Integer)

        Dim txtRem As TextBox = CType(pnlISBN.Controls.Item("txtISBN" & Contatore), TextBox)
        Dim rdRem As DevExpress.XtraEditors.RadioGroup = CType(pnlISBN.Controls.Item("rdISBN" & Contatore), DevExpress.XtraEditors.RadioGroup)
        pnlISBN.Controls.Remove(txtRem)
        pnlISBN.Controls.Remove(rdRem)
        If txtRem IsNot Nothing Then txtRem.Dispose()
        If rdRem IsNot Nothing Then rdRem.Dispose()

    End Sub

#Region "Form Stampa"

    Private Sub btnStampa_Click(sender As System.Object, e As System.EventArgs) Handles btnStampa.Click

        ' Index 0 is the placeholder, so any index above 0 means a real sub-agent is selected and
        ' the parameters can be saved.
        If Me.cmbAgente.SelectedIndex > 0 Then
            Salva_Parametri()
        Else
            MsgBox("Attenzione! Selezionare un sub-Agente", MsgBoxStyle.Critical, "Attenzione...")


        End If

    End Sub
#End Region


End Class
