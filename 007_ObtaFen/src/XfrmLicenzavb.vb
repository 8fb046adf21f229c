Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Win32
Imports System.ComponentModel
Imports Ionic.Zip
Imports System.Drawing.Printing
Imports System.Security.AccessControl
Imports DevExpress.XtraSplashScreen

''' <summary>
''' Form that lets the user pick the licensed agency, edit the editor/province list and district
''' codes for the current AnnoSociale, save them, print the registration sheet and activate the
''' licence with an unlock key checked against KeySet of the machine code. The SQL table temp in the
''' licence database is the working copy of the editor/province list: LeggiDatiAgenzia or
''' btn_agenzia_Click fill it, btn_ok_Click and btn_canc_Click edit it, and AggiornaDatiLicenza
''' copies it into the permanent tables. The shared bDemo value decides what FormClosed does.
''' </summary>
Public Class XfrmLicenzavb
    ''' <summary>
    ''' Disk serial read in Load; it is the leading part of the machine code in txt_codice, so a
    ''' different disk gives a different code and therefore a different expected key.
    ''' </summary>
    Private SerialeDisco As String
    ''' <summary>
    ''' Set by LeggiDatiAgenzia to 1 when no AgenziaLicenzataria row exists for the year and to 2
    ''' when one does.
    ''' </summary>
    Private iAction As Int32
    Private deviceName As String
    Private NumCopieStampa As Integer


    ''' <summary>
    ''' Contact data of the selected agency. Leggi_Dati_AgenziaAlnerel fills the address, VAT and
    ''' contact members, the 1590 branch of btn_agenzia_Click blanks them, and AggiornaDatiLicenza
    ''' writes them into AgenziaLicenzataria.
    ''' </summary>
    Public Structure DatiAgenzia
        Dim RagSoc As String
        Dim RagSoc1 As String
        Dim Indirizzo As String
        Dim Cap As String
        Dim Citta As String
        Dim Provincia As String
        Dim Part_iva As String
        Dim CodFiscale As String
        Dim TelUff1 As String
        Dim TelUff2 As String
        Dim TelFax As String
        Dim Email As String
        Dim Sito As String
        Dim NumUtente As String
        Dim Pacchetto As String
        Dim ChiaveSblocco As String
    End Structure

    ''' <summary>
    ''' One instance shared by the read methods and AggiornaDatiLicenza; its values carry over from
    ''' one agency choice to the next unless they are overwritten or blanked.
    ''' </summary>
    Private AgenziaLicenzataria As DatiAgenzia

    ''' <summary>
    ''' The login form reopens only for bDemo 0 (activated) or 2 (after sub-agent management); the
    ''' exit and save buttons set 10 first, so the form closes without it.
    ''' </summary>
    Private Sub XfrmLicenzavb_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If bDemo = 0 Or bDemo = 2 Then frmLogin.Show()
    End Sub

    ''' <summary>
    ''' Builds the machine code, loads the combo sources and saved data, then decides from the
    ''' registry whether the licence is active. The order matters: txt_codice must be set before
    ''' Leggi_Seriale, which compares KeySet of it with the stored key, and LeggiDatiAgenzia must
    ''' run before LeggiCodiceSblocco, which queries by txt_agenzia.Tag.
    ''' </summary>
    Private Sub XfrmLicenzavb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "Gestione Licenza Socio Anno " & AnnoSociale

        ' Without a reachable database none of the loads below can work.
        If TestConnessione() = False Then
            MsgBox("Attenzione! Database Inesistente Impossibile Continuare", MsgBoxStyle.Critical, "Messaggio...")
            Application.Exit()
        End If

        txtNomeComputer.Text = NomeComputer
        ' The sub-agent choice starts at the first item; LeggiDatiAgenzia replaces it with the
        ' saved index when a row exists.
        cmbSubAgenti.SelectedIndex = 0

        'Dati dell'agenzia licenziataria
        LeggiDatiAgenzia()

        ' For this one year the serial comes from GetInformations, for every other year from
        ' GetSerialeDisco. Either way the result forms txt_codice as serial, then CodiceKey, then
        ' the year.
        If AnnoSociale.ToString() = "2014" Then
            Dim nElement As String
            Dim infos As String() = Win32Wrapper.GetInformations("c:\")

            ' Each element overwrites the previous one, so only the last one returned is kept;
            ' with an empty result SerialeDisco stays Nothing and the code starts directly with
            ' CodiceKey.
            For Each nElement In infos
                SerialeDisco = nElement
            Next
        Else
            'Leggere il seriale del disco di installazione
            SerialeDisco = Win32Wrapper.GetSerialeDisco("C:\")
        End If

        'Creare il codice
        txt_codice.Text = SerialeDisco & CodiceKey & AnnoSociale.ToString

        ' The three lists are bound before the saved selection is restored; CaricaProvince puts
        ' the whole-region row at index 0, which btn_ok_Click and cmbprovince_SelectedIndexChanged
        ' rely on.
        CaricaEditori()
        CaricaProvince()
        CaricaRegioni()

        ' School-type flags default to N; AggiornaDatiLicenza later turns S into 1 and any other
        ' value into 0.
        cmbss.Text = "N"
        cmbee.Text = "N"
        cmbmm.Text = "N"

        Demo = 0

        ' Sets bDemo to 0 when the registry already holds the key matching this machine code,
        ' otherwise to 9.
        Leggi_Seriale()

        ' With 0 the form closes at once and FormClosed opens the login. Close does not leave this
        ' handler, so the lines below still run, but LeggiCodiceSblocco is skipped because bDemo
        ' is 0. With 9 the edit controls are enabled for activation.
        Select Case bDemo
            Case 0      'nessuna licenza
                Me.Close()
            Case 9       'demo
                AbilitaCampi()
        End Select

        ' With TipoProgramma 1 the agency and district data are read-only; btn_attiva_Click in
        ' that mode only writes the registry key.
        If TipoProgramma = 1 Then
            grpAgenzia.Enabled = False
            txt_utente.Enabled = False
            txt_piva.Enabled = False
            txt_CodFiscale.Enabled = False
            pnl_distretti.Enabled = False
            grpAgente.Enabled = False
        End If

        ' Only a copy that is not yet activated asks the remote server for an unlock key, which
        ' can activate the licence without user input.
        If bDemo <> 0 Then LeggiCodiceSblocco()
    End Sub

    ''' <summary>
    ''' Checks activation by comparing the Codx value under the Att subkey with
    ''' KeySet(txt_codice.Text). Only Att is read here; AggiornaKiave writes to Riatt instead when
    ''' TipoAttivazione is 1.
    ''' </summary>
    Private Sub Leggi_Seriale()
        Dim KeyString As String
        Dim KeyPath As String


        ' The key path is HKCU\SOFTWARE\ServiziEditoriali\Galtadex\<year>, so each AnnoSociale has
        ' its own activation.
        KeyPath = "HKEY_CURRENT_USER\SOFTWARE"
        KeyString = "ServiziEditoriali\Galtadex\" & AnnoSociale.ToString

        KeyPath = KeyPath & "\" & KeyString

        ' Resets the activation type to first activation, so AbilitaCampi, Esegui_Stampa,
        ' AggiornaDatiLicenza and AggiornaKiave take their TipoAttivazione = 0 branch unless it is
        ' changed afterwards.
        TipoAttivazione = 0

        ' Registry.GetValue returns Nothing when the key is missing and the given default when
        ' only the value is missing; both are compared as empty text, so an absent registry entry
        ' does not match and bDemo becomes 9.
        If KeySet(txt_codice.Text) = Registry.GetValue(KeyPath & "\Att", "Codx", "") Then
            bDemo = 0
        Else
            bDemo = 9
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Restores the saved licence data for AnnoSociale from the licence database: agency name and
    ''' id, VAT, tax code and sub-agent setting from AgenziaLicenzataria, the twenty district codes
    ''' from AgenziaDistretti, then rebuilds temp from EditoriDistribuiti and binds it to grd_distr.
    ''' Any exception is reported in a message box and stops the remaining steps.
    ''' </summary>
    Private Sub LeggiDatiAgenzia()

        Dim sql As String
        Dim cn As New SqlConnection(GetConnectionStringLicenzaSql)
        Dim cmd As New SqlCommand
        Dim dr As SqlDataReader
        Dim da As SqlDataAdapter
        Dim ds As DataSet

        Dim strDIst As String


        Try

            'Apre connessione 
            cn.Open()

            'Esegue la query 
            cmd.CommandText = "SELECT * from AgenziaLicenzataria where Annosociale='" & AnnoSociale & "'"
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text

            dr = cmd.ExecuteReader
            ' With no saved row for the year the method stops here and leaves the fields,
            ' districts and temp untouched, so a first run starts from an empty form.
            If Not dr.HasRows() Then
                iAction = 1
                cn.Close()
                Exit Sub
            Else
                iAction = 2

            End If

            ' Each row overwrites the controls, so with several rows for the year the last one
            ' wins.
            While dr.Read()

                If Not IsDBNull(dr("RagSoc")) Then
                    txt_agenzia.Text = dr("RagSoc")
                    txtNuovaAgenzia.Text = dr("RagSoc")
                End If
                If Not IsDBNull(dr("IdAgenzia")) Then
                    txt_agenzia.Tag = dr("IdAgenzia")
                End If

                ' Id 1590 is shown with a fixed label and reveals txtNuovaAgenzia, whose text
                ' AggiornaDatiLicenza saves as RagSoc in place of txt_agenzia.
                If dr("IdAgenzia") = 1590 Then
                    txt_agenzia.Text = "+Agenzia Non Codificata"
                    txtNuovaAgenzia.Visible = True
                End If

                If Not IsDBNull(dr("NumUtente")) Then
                    txt_utente.Text = dr("NumUtente")
                Else
                    txt_utente.Text = ""
                End If

                If Not IsDBNull(dr("part_iva")) Then
                    txt_piva.Text = dr("part_iva")
                Else
                    txt_piva.Text = ""
                End If

                If Not IsDBNull(dr("codFiscale")) Then
                    txt_CodFiscale.Text = dr("codFiscale")
                Else
                    txt_CodFiscale.Text = ""
                End If

                If Not IsDBNull(dr("GestioneAgenti")) Then
                    ' The stored number is used directly as the combo index and is saved back from
                    ' SelectedIndex, so the order of the cmbSubAgenti items must not change.
                    cmbSubAgenti.SelectedIndex = dr("GestioneAgenti")
                End If
                ' Reads the agency address data from the local database (Flag 0) into
                ' AgenziaLicenzataria, keyed by the Tag set above.
                Leggi_Dati_AgenziaAlnerel(0)

            End While

            'leggi distretti
            dr.Close()
            ' Every district row of the year is applied over the same twenty boxes, so the last
            ' row read decides their content.
            cmd.CommandText = "SELECT * from AgenziaDistretti where Annosociale='" & AnnoSociale & "'"
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            dr = cmd.ExecuteReader

            While dr.Read()
                ' Maps district n to the TextBox named txt_dn and the column Distnnn; for n = 7
                ' that is txt_d7 and Dist007. Only TextBoxes placed directly in pnl_distretti are
                ' searched, and a NULL column clears the box.
                For idistretto As Int32 = 1 To 20

                    Dim CodDist As String = "txt_d" & idistretto
                    For Each c As Control In pnl_distretti.Controls.OfType(Of TextBox)()

                        If c.Name = CodDist Then

                            If Not IsDBNull(dr("Dist" & Format(idistretto, "000"))) Then
                                c.Text = dr("Dist" & Format(idistretto, "000"))
                            Else
                                c.Text = ""
                            End If
                        End If
                    Next
                Next
            End While

            dr.Close()
            ' A SqlException while emptying temp is ignored and the insert below still runs.
            Try
                cmd.CommandText = "Delete from temp"
                cmd.ExecuteNonQuery()
            Catch ex As SqlException
            End Try
            ' Copies the saved editor/province rows of this agency and year into temp with the
            ' year first; the resulting positions (year, agency, CodEd, editor, province id,
            ' province, EE, MM, SU) are the ones btn_canc_Click reads by index.
            cmd.CommandText = " Insert Into temp Select '" & AnnoSociale & "',[IdAgenzia],[CodEd],[EDITORE],[IdProvincia],[Provincia],[TipoScuolaEE],[TipoScuolaMM],[TipoScuolaSU] from EditoriDistribuiti WHERE IdAgenzia=" & CLng(txt_agenzia.Tag) & " And AnnoSociale='" & AnnoSociale & "'"
            cmd.ExecuteNonQuery()

            da = New SqlDataAdapter("SELECT * FROM temp", cn)
            ds = New DataSet
            da.Fill(ds, "temp")

            grd_distr.DataSource = ds.Tables("temp")

            ' The member count needs the remote server and a chosen agency (Tag above 0);
            ' otherwise 0 is shown.
            If ConnessioneRemotaAttiva And CLng(txt_agenzia.Tag) > 0 Then
                lbl_nsoci.Text = Nsoci()
            Else
                lbl_nsoci.Text = "0"
            End If
            cn.Close()

        Catch ex As Exception
            MsgBox("Errore in fase di lettura dati agenzia." & ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        End Try
    End Sub

    ''' <summary>
    ''' Enables or disables the editing controls from TipoAttivazione: 1 locks them, any other value
    ''' unlocks them. On the Load path Leggi_Seriale has just set TipoAttivazione to 0, so there
    ''' they are unlocked.
    ''' </summary>
    Private Sub AbilitaCampi()
        If TipoAttivazione = 1 Then

            btn_agenzia.Enabled = False
            btn_ok.Enabled = False
            btn_canc.Enabled = False
            txt_CodFiscale.Enabled = False
            txt_piva.Enabled = False
            txt_codice.Enabled = False
            pnl_distretti.Enabled = False
            txt_note1.Enabled = False
            txt_note2.Enabled = False
            cmbprovince.Enabled = False
            cmbregioni.Enabled = False

        Else

            btn_agenzia.Enabled = True
            btn_ok.Enabled = True
            btn_canc.Enabled = True
            txt_CodFiscale.Enabled = True
            txt_piva.Enabled = True
            txt_codice.Enabled = True
            pnl_distretti.Enabled = True
            txt_note1.Enabled = True
            txt_note2.Enabled = True
            cmbprovince.Enabled = True
            cmbregioni.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Binds the editor lookup; only editors whose CODEDALT is 0 or equal to their own CodEd are
    ''' listed, and CodEd becomes the EditValue read in btn_ok_Click.
    ''' </summary>
    Private Sub CaricaEditori()
        Dim da As SqlDataAdapter
        Dim ds As DataSet
        da = New SqlDataAdapter("SELECT CodEd,Editore From Editori where CODEd=CODEDALT  or CODEDALT=0 ORDER BY Editore", GetConnectionString)
        ds = New DataSet
        da.Fill(ds, "Editori")

        With lkedit
            .Properties.DataSource = ds.Tables("Editori")
            .Properties.DisplayMember = "Editore"
            .Properties.ValueMember = "CodEd"

        End With
    End Sub

    Private Sub CaricaProvince()
        Dim da As SqlDataAdapter
        Dim ds As DataSet
        ' The UNION adds a synthetic row with id 0 meaning the whole region. The code treats
        ' SelectedIndex 0 as that row, which holds only while its name sorts ahead of every
        ' province name.
        da = New SqlDataAdapter("SELECT IDProvincia,NomeProvincia FROM Province UNION SELECT 0, '* TUTTA LA REGIONE' ORDER BY NomeProvincia", GetConnectionString)
        ds = New DataSet
        da.Fill(ds, "Province")

        With cmbprovince
            .DataSource = ds.Tables("Province")
            .DisplayMember = "NomeProvincia"
            .ValueMember = "IDProvincia"

        End With
    End Sub

    ''' <summary>
    ''' Its value is set from a province by cmbprovince_SelectedIndexChanged and used by
    ''' btn_ok_Click to list the provinces of the whole region.
    ''' </summary>
    Private Sub CaricaRegioni()
        Dim da As SqlDataAdapter
        Dim ds As DataSet
        da = New SqlDataAdapter("SELECT IDRegione,Regione FROM Regioni ORDER BY Regione", GetConnectionString)
        ds = New DataSet
        da.Fill(ds, "Regioni")

        With cmbregioni
            .DataSource = ds.Tables("Regioni")
            .DisplayMember = "Regione"
            .ValueMember = "IDRegione"

        End With
    End Sub

    ''' <summary>
    ''' Lets the user choose an agency from the remote AgenzieAlnerel list through frmGriglia, which
    ''' leaves the chosen row in RigaGriglia. A normal agency loads its remote address data, member
    ''' count and full distributor list into temp; id 1590 instead clears temp and the address data
    ''' and asks for a free-text name.
    ''' </summary>
    Private Sub btn_agenzia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_agenzia.Click

        Dim sql As String
        Dim cn As SqlConnection
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Dim ds As DataSet

        ' The list and the follow-up queries all use the remote server, so nothing is attempted
        ' offline.
        If ConnessioneRemotaAttiva = False Then
            MsgBox("Attenzione connessione internet mancante. Impossibile collegarsi al server remoto", MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End If

        cn = New SqlConnection(GetConnectionStringLicenzaSql)

        ' The name is cleared before the dialog, so when neither branch below runs (first value
        ' "0") the field stays empty while the old Tag is kept.
        txt_agenzia.ReadOnly = True
        txt_agenzia.Text = ""

        ' Defines the six columns of the search grid before the dialog opens.
        AddColumnsGridRicerca(0, "Codice", "Codice", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        AddColumnsGridRicerca(1, "Ragione Sociale", "RagSoc", 400, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Comune", "Comune", 100, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(3, "Pr", "Provincia", 50, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(4, "Partita iva", "Piva", 90, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(5, "id", "IdAgenziaAlnerel", 40, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        ' The outer joins keep agencies that lack a section, comune, province or region.
        sql = "Select AgenzieAlnerel.IdAgenziaAlnerel,AgenzieAlnerel.Codice,AgenzieAlnerel.RagSoc,Comuni.Comune,Province.Provincia,Regioni.Regione ,Sezioni.RagSoc as Sezione ,AgenzieAlnerel.Piva"
        sql = sql & " FROM Sezioni RIGHT OUTER JOIN"
        sql = sql & " AgenzieAlnerel ON Sezioni.IdSezAlnerel = AgenzieAlnerel.IdSezione LEFT OUTER JOIN"
        sql = sql & " Province LEFT OUTER JOIN"
        sql = sql & " Regioni ON Province.IDRegione = Regioni.IDRegione RIGHT OUTER JOIN"
        sql = sql & " Comuni ON Province.IDProvincia = Comuni.IDProvincia ON AgenzieAlnerel.IdComune = Comuni.IDComune"
        sql = sql & " Order By RagSoc"
        frmGriglia.cnnGriglia = GetRemoteConnectionString()
        frmGriglia.queryGriglia = sql
        frmGriglia.ToolStrip2.Items("Esporta").Visible = False
        frmGriglia.ToolStrip2.Items("Anteprima").Visible = False
        ' Modal, so RigaGriglia is read only after it closes. The code uses item 0 as agency id,
        ' item 2 as name and item 3 as province abbreviation.
        frmGriglia.ShowDialog()


        If RigaGriglia(0) <> "0" And RigaGriglia(0) <> "1590" Then
            txtNuovaAgenzia.Text = ""
            txtNuovaAgenzia.Visible = False
            txt_agenzia.Text = RigaGriglia(2)
            txt_agenzia.Tag = RigaGriglia(0)
            lbl_nsoci.Text = Nsoci()

            lbl_Provincia.Text = RigaGriglia(3)
            ' The user number field is filled with the same agency id.
            txt_utente.Text = RigaGriglia(0)
            ' The district panel is only ever shown here, for province RM; choosing another agency
            ' later does not hide it.
            If lbl_Provincia.Text = "RM" Then
                pnl_distretti.Visible = True
            End If
            ' Flag 1 reads from the remote database; NULL columns leave the previous agency's
            ' values in AgenziaLicenzataria.
            Leggi_Dati_AgenziaAlnerel(1)

            ' The VAT number from the remote record replaces whatever was typed.
            txt_piva.Text = AgenziaLicenzataria.Part_iva

            cn.Open()
            cmd = cn.CreateCommand
            Try
                cmd.CommandText = "delete from temp"
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            ' Unlike LeggiDatiAgenzia, this loads every distributor row of the agency from
            ' ElencoGeneraleDistributori with no year filter and stamps the current year on each.
            cmd.CommandText = " Insert into temp Select '" & AnnoSociale & "',[IdAgenzia],[CodEd],[EDITORE],[IdProvincia],[Provincia],[TipoScuolaEE],[TipoScuolaMM],[TipoScuolaSU] from ElencoGeneraleDistributori WHERE IdAgenzia=" & CLng(txt_agenzia.Tag)
            cmd.ExecuteNonQuery()

            da = New SqlDataAdapter("SELECT * FROM temp", cn)
            ds = New DataSet
            da.Fill(ds, "temp")

            grd_distr.DataSource = ds.Tables("temp")

            cn.Close()
        ElseIf RigaGriglia(0) = "1590" Then
            pulisci_temp()

            AgenziaLicenzataria.Indirizzo = ""
            AgenziaLicenzataria.Cap = ""
            AgenziaLicenzataria.Citta = ""
            AgenziaLicenzataria.Provincia = ""
            AgenziaLicenzataria.TelUff1 = ""
            AgenziaLicenzataria.TelUff2 = ""
            AgenziaLicenzataria.TelFax = ""
            AgenziaLicenzataria.Email = ""
            AgenziaLicenzataria.Sito = ""

            txtNuovaAgenzia.Text = ""
            txtNuovaAgenzia.Visible = True

            txt_agenzia.Text = RigaGriglia(2)
            txt_agenzia.Tag = RigaGriglia(0)
            txt_utente.Text = RigaGriglia(0)
            lbl_nsoci.Text = Nsoci()
            txt_piva.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Fills AgenziaLicenzataria from AgenzieAlnerel joined with Comuni and Province for the agency
    ''' in txt_agenzia.Tag. Flag 0 uses the local connection string, any other value the remote one.
    ''' Because of the inner joins an agency without a matching comune or province yields no row and
    ''' leaves the structure unchanged.
    ''' </summary>
    Private Sub Leggi_Dati_AgenziaAlnerel(ByVal Flag As Integer)
        Dim cmd As SqlCommand
        Dim cn As SqlConnection
        Dim sql As String
        Dim connstring As String = ""
        Dim dr As SqlDataReader


        ' Created with the local string but given the chosen one before opening, so only Flag
        ' decides the database.
        cn = New SqlConnection(GetConnectionString)
        cmd = New SqlCommand

        If Flag = 0 Then
            connstring = GetConnectionString()
        Else
            connstring = GetRemoteConnectionString()
        End If

        cn.ConnectionString = connstring

        Try
            'Apre connessione 
            cn.Open()
            sql = "SELECT AgenzieAlnerel.RagSoc, AgenzieAlnerel.Indirizzo, AgenzieAlnerel.Cap, Comuni.Comune, Province.Provincia, AgenzieAlnerel.Piva, AgenzieAlnerel.Telefono, AgenzieAlnerel.Telefono2, AgenzieAlnerel.Fax, AgenzieAlnerel.Email, AgenzieAlnerel.Sito"
            sql = sql & " FROM AgenzieAlnerel INNER JOIN Comuni ON AgenzieAlnerel.IdComune = Comuni.IDComune INNER JOIN"
            sql = sql & " Province ON AgenzieAlnerel.IdProvincia = Province.IDProvincia where IdAgenziaAlnerel=" & txt_agenzia.Tag

            'Esegue la query 
            cmd.CommandText = sql
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text

            dr = cmd.ExecuteReader

            ' Only non-NULL columns are copied; the other members keep their earlier values.
            While dr.Read()
                If Not IsDBNull(dr("Indirizzo")) Then AgenziaLicenzataria.Indirizzo = dr("Indirizzo")
                If Not IsDBNull(dr("Cap")) Then AgenziaLicenzataria.Cap = dr("Cap")
                If Not IsDBNull(dr("Comune")) Then AgenziaLicenzataria.Citta = dr("Comune")
                If Not IsDBNull(dr("Provincia")) Then AgenziaLicenzataria.Provincia = dr("Provincia")
                If Not IsDBNull(dr("Piva")) Then AgenziaLicenzataria.Part_iva = dr("Piva")

                If Not IsDBNull(dr("Telefono")) Then AgenziaLicenzataria.TelUff1 = dr("Telefono")
                If Not IsDBNull(dr("Telefono2")) Then AgenziaLicenzataria.TelUff2 = dr("Telefono2")
                If Not IsDBNull(dr("Fax")) Then AgenziaLicenzataria.TelFax = dr("Fax")
                If Not IsDBNull(dr("Email")) Then AgenziaLicenzataria.Email = dr("Email")
                If Not IsDBNull(dr("Sito")) Then AgenziaLicenzataria.Sito = dr("Sito")

            End While
            dr.Close()
            cn.Close()
        Catch ex As Exception
            MsgBox("Errore in fase di lettura dei dati agenzia alnerel." & ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        End Try
    End Sub

    ''' <summary>
    ''' Counts the agency's members on the remote server, skipping those whose Annullato is 'A'
    ''' (NULL counts as not cancelled). There is no error handling here, so connection or query
    ''' errors reach the caller.
    ''' </summary>
    Private Function Nsoci() As Integer
        Dim sql As String
        Dim cn As New SqlConnection(GetRemoteConnectionString)
        Dim cmd As New SqlCommand
        Dim ncust As Integer = 0


        cn.Open()

        sql = "SELECT count(*) FROM SocioAgenzie INNER JOIN SocioAlnerel ON SocioAgenzie.IdSocio = SocioAlnerel.IdSocio"
        sql = sql & " where isnull(Annullato,'')<>'A' And " & "idagenzia=" & txt_agenzia.Tag

        'Esegue la query 
        cmd.CommandText = sql
        cmd.Connection = cn
        cmd.CommandType = CommandType.Text

        ncust = cmd.ExecuteScalar
        cn.Close()
        Return ncust
    End Function
    ''' <summary>
    ''' Looks up the region of a province in the local database; when no row matches, ExecuteScalar
    ''' returns Nothing, which becomes 0.
    ''' </summary>
    Private Function RicavaRegione(ByVal idprovincia As Long) As Long
        Dim sql As String
        Dim cn As New SqlConnection(GetConnectionString)
        Dim cmd As New SqlCommand
        Dim idRegione As Long = 0


        cn.Open()

        sql = "SELECT IDRegione from [Province] where idprovincia=" & idprovincia

        'Esegue la query 
        cmd.CommandText = sql
        cmd.Connection = cn
        cmd.CommandType = CommandType.Text

        idRegione = cmd.ExecuteScalar
        cn.Close()
        Return idRegione
    End Function

    ''' <summary>
    ''' bDemo 10 keeps FormClosed from reopening the login form.
    ''' </summary>
    Private Sub Btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_exit.Click
        bDemo = 10
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds the selected editor to temp for the chosen province, or for every province of the
    ''' chosen region when index 0 is selected. Each row is first deleted by agency, CodEd and
    ''' province and then inserted again, so repeating the action replaces the row instead of
    ''' duplicating it; a region with five provinces gives five deletes, five inserts and the
    ''' message "Numero righe inserite: 5".
    ''' </summary>
    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click

        Dim sql As String

        Dim cn As New SqlConnection(GetConnectionStringLicenzaSql)
        Dim cmd As SqlCommand
        cmd = cn.CreateCommand


        Dim nval As Long = 0
        Dim nRec As Long = 0
        cn.Open()

        'Inserimento editori per Provincia
        If cmbprovince.SelectedIndex <> 0 Then
            ' Cancella e reinserisce
            sql = "delete from temp where IdAgenzia=" & CLng(txt_agenzia.Tag)
            ' This branch reads lkedit.EditValue directly, so an editor must be selected.
            sql = sql & " And CodEd=" & lkedit.EditValue.ToString()
            sql = sql & " And IDProvincia=" & cmbprovince.SelectedValue
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()

            sql = "Insert into temp (AnnoSociale,IdAgenzia,CodEd, EDITORE, IDProvincia,Provincia, TipoScuolaEE, TipoScuolaMM, TipoScuolaSU) VALUES ('"
            sql = sql & AnnoSociale & "','"
            sql = sql & CLng(txt_agenzia.Tag) & "','"
            sql = sql & lkedit.EditValue.ToString() & "','"
            ' Editor and province names are stored as text next to their ids; quotes in the editor
            ' name are doubled for the SQL literal.
            sql = sql & Replace(lkedit.Text, "'", "''") & "','"

            sql = sql & cmbprovince.SelectedValue & "','"
            sql = sql & ScriviTesto(cmbprovince.Text) & "','"
            ' The school-type combos are saved as their text (S or N); AggiornaDatiLicenza
            ' converts S to 1.
            sql = sql & cmbee.Text & "','"
            sql = sql & cmbmm.Text & "','"
            sql = sql & cmbss.Text
            sql = sql & "')"
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
        Else    'Tutta la regione
            ' The whole-region path only runs with an editor id above 0.
            If CLng(lkedit.EditValue) > 0 Then
                Dim cn2 As New SqlConnection(GetConnectionString)
                Dim cmd2 As SqlCommand
                Dim dr2 As SqlDataReader
                cmd2 = cn2.CreateCommand()

                ' Provinces are read on a second connection because a connection with an open
                ' reader cannot run other commands; the deletes and inserts go through cmd on cn
                ' while dr2 stays open on cn2.
                cmd2.CommandText = "SELECT IdProvincia,Nomeprovincia from Province where IDRegione=" & cmbregioni.SelectedValue

                cn2.Open()
                dr2 = cmd2.ExecuteReader
                ' A region without provinces inserts nothing and shows no message.
                If dr2.HasRows Then
                    While dr2.Read
                        ' Cancella e reinserisce
                        sql = "delete from temp where IdAgenzia=" & CLng(txt_agenzia.Tag)
                        sql = sql & " And CodEd=" & lkedit.EditValue.ToString()
                        sql = sql & " And IDProvincia=" & dr2.GetValue(0)
                        cmd.CommandText = sql
                        cmd.ExecuteNonQuery()

                        sql = "Insert into temp (AnnoSociale,IdAgenzia,CodEd, EDITORE, IDProvincia,Provincia, TipoScuolaEE, TipoScuolaMM, TipoScuolaSU) VALUES ('"
                        sql = sql & AnnoSociale & "','"
                        sql = sql & CLng(txt_agenzia.Tag) & "','"
                        sql = sql & lkedit.EditValue.ToString() & "','"
                        sql = sql & Replace(lkedit.Text, "'", "''") & "','"
                        sql = sql & dr2.GetValue(0) & "','"
                        sql = sql & Replace(dr2.GetValue(1), "'", "''") & "','"
                        sql = sql & cmbee.Text & "','"
                        sql = sql & cmbmm.Text & "','"
                        sql = sql & cmbss.Text
                        sql = sql & "')"
                        cmd.CommandText = sql
                        cmd.ExecuteNonQuery()
                        nRec += 1
                    End While
                    MsgBox("Numero righe inserite: " & nRec, MsgBoxStyle.Information, "Risultato inserimento")
                End If

                cn2.Close()
            Else
                MsgBox("Nessun editore selezionato.", MsgBoxStyle.Information, "Risultato inserimento")

            End If
        End If
        cn.Close()
        ' Rebinds grd_distr to temp so the edits become visible.
        refresh()
    End Sub

    ''' <summary>
    ''' Choosing a specific province sets and locks the region to that province's region; the
    ''' whole-region row unlocks the region combo so btn_ok_Click can use it.
    ''' </summary>
    Private Sub cmbprovince_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbprovince.SelectedIndexChanged
        If cmbprovince.SelectedIndex <> 0 Then
            cmbregioni.SelectedValue = RicavaRegione(cmbprovince.SelectedValue)
            cmbregioni.Enabled = False
        Else
            cmbregioni.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Closes with bDemo 10 only after a successful save; on failure the form stays open.
    ''' </summary>
    Private Sub btn_salva_esci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_salva_esci.Click

        If AggiornaDatiLicenza() = True Then
            bDemo = 10
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Copies the row's values as text into RigaGriglia by position, taking GridView1's column
    ''' count as the number of values. A Nothing row leaves RigaGriglia empty.
    ''' </summary>
    Private Sub ShowDataRow(ByVal dr As DataRow, ByVal fs As String, ByVal c As Color)
        RigaGriglia.Clear()
        If IsNothing(dr) Then Return

        For N1 As Integer = 0 To GridView1.Columns.Count - 1

            RigaGriglia.Add(dr(N1).ToString)
        Next N1

    End Sub

    ''' <summary>
    ''' Removes the focused grid row from temp by agency, CodEd and province id and reloads the
    ''' grid; errors are ignored. Items 2 and 4 of RigaGriglia are CodEd and IdProvincia because
    ''' temp's columns run year, agency, CodEd, editor, IdProvincia.
    ''' </summary>
    Private Sub btn_canc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_canc.Click

        Dim sql As String

        Dim cn As New SqlConnection(GetConnectionStringLicenzaSql)
        Dim cmd As SqlCommand
        cmd = cn.CreateCommand

        Dim nval As Long = 0
        cn.Open()
        Try

            ' A negative handle means no data row is focused.
            If GridView1.FocusedRowHandle < 0 Then Exit Sub

            ShowDataRow(GridView1.GetDataRow(GridView1.FocusedRowHandle), "", Color.White)

            sql = "delete from temp where IdAgenzia=" & CLng(txt_agenzia.Tag)
            sql = sql & " And CodEd=" & RigaGriglia(2)
            sql = sql & " And IDProvincia=" & RigaGriglia(4)
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
            cn.Close()

            refresh()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Reloads temp into grd_distr. It has the same name as the control's repaint method, so calls
    ''' inside this class reach this method.
    ''' </summary>
    Private Sub refresh()
        Dim da As SqlDataAdapter
        Dim ds As DataSet

        da = New SqlDataAdapter("SELECT * FROM temp", GetConnectionStringLicenzaSql)
        ds = New DataSet
        da.Fill(ds, "temp")

        grd_distr.DataSource = ds.Tables("temp")
    End Sub

    ''' <summary>
    ''' Printing happens only after the licence data are saved, so the sheet matches the stored
    ''' data.
    ''' </summary>
    Private Sub btn_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_print.Click

        If AggiornaDatiLicenza() = True Then

            Esegui_Stampa()

        End If

    End Sub

    ''' <summary>
    ''' Loads the registration report for a first activation or the reactivation report otherwise,
    ''' points every report table at dbObtaFenLicenza with the configured server and credentials,
    ''' passes the machine code, notes, year and computer name as formula fields and shows the
    ''' report modally in frmPreview. Errors are shown in a message box.
    ''' </summary>
    Private Sub Esegui_Stampa()

        Dim rptDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim crReportDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim ConnectionInfo As CrystalDecisions.Shared.ConnectionInfo
        Dim CRTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim CRTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo
        Dim CRTables As CrystalDecisions.CrystalReports.Engine.Tables
        Dim UserPassword As String = ""
        Dim User As String = ""
        Dim NameDB As String = ""
        Dim PathReport As String
        Dim Report As String

        If TipoAttivazione = 0 Then
            Report = "rptSchedaRegistrazione.rpt"
        Else
            Report = "rptSchedaRiattivazione.rpt"
        End If

        PathReport = PercorsoReport & "\" & Report

        Try

            rptDoc.Load(PathReport)

            ConnectionInfo = New CrystalDecisions.Shared.ConnectionInfo

            With ConnectionInfo
                .ServerName = Serverdb
                .DatabaseName = "dbObtaFenLicenza"
                .UserID = Userdb
                .Password = PasswordDB

            End With

            ' Each table gets the logon data before its location is changed, so the report reads
            ' from the configured server.
            CRTables = rptDoc.Database.Tables
            For Each CRTable In CRTables

                CRTableLogonInfo = CRTable.LogOnInfo
                CRTableLogonInfo.ConnectionInfo = ConnectionInfo
                CRTable.ApplyLogOnInfo(CRTableLogonInfo)

                ' Keeps the table name after the last dot, replaces _0 with _ plus the user id and
                ' prefixes dbObtaFenLicenza.dbo; a table named Scheda_0 with idUtente 3 becomes
                ' dbObtaFenLicenza.dbo.Scheda_3.
                CRTable.Location = ConnectionInfo.DatabaseName & ".dbo." & Replace(CRTable.Location.Substring(CRTable.Location.LastIndexOf(".") + 1), "_0", "_" & Utente.idUtente.ToString)

            Next

            ' Formula texts are string literals in single quotes with embedded quotes doubled.
            rptDoc.DataDefinition.FormulaFields("CodKey").Text = "'" & Replace(txt_codice.Text, "'", "''") & "'"
            rptDoc.DataDefinition.FormulaFields("Note1").Text = "'" & Replace(txt_note1.Text, "'", "''") & "'"
            rptDoc.DataDefinition.FormulaFields("Note2").Text = "'" & Replace(txt_note2.Text, "'", "''") & "'"
            rptDoc.DataDefinition.FormulaFields("AnnoSociale").Text = "'" & AnnoSociale & "'"
            rptDoc.DataDefinition.FormulaFields("NomeComputer").Text = "'" & Replace(txtNomeComputer.Text, "'", "''") & "'"

            frmPreview.rptViewer.ReportSource = rptDoc
            frmPreview.rptViewer.Show()
            frmPreview.ShowDialog()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        End Try


    End Sub

    ''' <summary>
    ''' Saves the licence data for AnnoSociale and returns True on success. Order: replace the
    ''' AgenziaLicenzataria row, replace this agency's EditoriDistribuiti rows with temp, replace
    ''' the AgenziaDistretti row, rebuild AgenzieProvince in the year database from temp, then, when
    ''' online and with no unlock key, push the rows to the remote server and register the request
    ''' with ScriviDatiLicenza. A local failure returns False with a message; statements already run
    ''' are not undone.
    ''' </summary>
    Private Function AggiornaDatiLicenza() As Boolean

        Dim sql As String

        Dim cn As New SqlConnection(GetConnectionStringLicenzaSql)
        Dim cn_r As New SqlConnection(GetRemoteConnectionString)
        Dim cmd As SqlCommand
        cmd = cn.CreateCommand

        Dim nval As Long = 0
        Dim cnt As Int32
        Dim ncount As Int32 = 0
        Dim strScript As String = ""
        Dim IndServer As String
        Dim IsAbilitata As Int32


        ' The VAT number is required only for a first activation.
        If TipoAttivazione = 0 Then

            If Trim(txt_piva.Text) = "" Then
                MsgBox("Attenzione! Partita Iva Obbligatoria.", MsgBoxStyle.Critical, "Messaggio...")
                Return False
            End If
        End If

        ' The wait form is closed on both the success and the error path.
        SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
        Try
            cn.Open()
            cmd.CommandText = "DELETE FROM AgenziaLicenzataria where AnnoSociale='" & AnnoSociale & "'"
            cmd.ExecuteNonQuery()

            'Aggiornamento dati Agenzia Licenziataria
            sql = "Insert into AgenziaLicenzataria ([AnnoSociale],[RagSoc], [RagSoc1], [Indirizzo], [Cap], [Citta], [Provincia], [Part_iva],  [TelUff1], [TelUff2], [TelFax], "
            sql = sql & " [Email], [Sito], [NumUtente], [Pacchetto], [IdAgenzia], [ContImport], [ContImportTrend],[GestioneAgenti])"
            sql = sql & "Values ("
            sql = sql & "'" & AnnoSociale & "',"

            ' For id 1590 the name comes from txtNuovaAgenzia. If that is blank nothing is added
            ' here, the VALUES list holds 18 items for 19 columns, the insert fails after the
            ' year's row was deleted, and the method returns False.
            If CLng(txt_agenzia.Tag) <> 1590 Then
                sql = sql & "'" & ScriviTesto(txt_agenzia.Text) & "',"
            Else
                If txtNuovaAgenzia.Text.Trim <> "" Then
                    sql = sql & "'" & ScriviTesto(txtNuovaAgenzia.Text) & "',"
                End If
            End If

            ' RagSoc1 is always saved empty.
            sql = sql & "'',"
            sql = sql & "'" & ScriviTesto(AgenziaLicenzataria.Indirizzo) & "',"
            sql = sql & "'" & ScriviTesto(AgenziaLicenzataria.Cap) & "',"
            sql = sql & "'" & ScriviTesto(AgenziaLicenzataria.Citta) & "',"
            sql = sql & "'" & ScriviTesto(AgenziaLicenzataria.Provincia) & "',"

            sql = sql & "'" & ScriviTesto(txt_piva.Text) & "',"
            sql = sql & "'" & ScriviTesto(AgenziaLicenzataria.TelUff1) & "',"
            sql = sql & "'" & ScriviTesto(AgenziaLicenzataria.TelUff2) & "',"
            sql = sql & "'" & ScriviTesto(AgenziaLicenzataria.TelFax) & "',"
            sql = sql & "'" & ScriviTesto(AgenziaLicenzataria.Email) & "',"
            sql = sql & "'" & ScriviTesto(AgenziaLicenzataria.Sito) & "',"
            ' NumUtente and IdAgenzia both receive the agency id, and Pacchetto is fixed to 'A'.
            sql = sql & CLng(txt_agenzia.Tag) & ","
            sql = sql & "'A',"
            sql = sql & CLng(txt_agenzia.Tag) & ","
            ' ContImport and ContImportTrend start at 0.
            sql = sql & "0,0,"
            ' The sub-agent combo index is stored as GestioneAgenti and restored as SelectedIndex
            ' by LeggiDatiAgenzia.
            sql = sql & cmbSubAgenti.SelectedIndex & ")"

            cmd.CommandText = sql
            cmd.CommandType = CommandType.Text
            cmd.Connection = cn
            cmd.ExecuteNonQuery()

            ' Only the current agency's rows for the year are replaced; temp rows are copied with
            ' the current year in front, whatever year they held.
            cmd.CommandText = "DELETE FROM EditoriDistribuiti where IdAgenzia=" & txt_agenzia.Tag & " And AnnoSociale='" & AnnoSociale & "'"
            cmd.ExecuteNonQuery()

            sql = "INSERT INTO EditoriDistribuiti SELECT '" & AnnoSociale & "',[IdAgenzia], [CodEd], [EDITORE], [IdProvincia], [Provincia], [TipoScuolaEE], [TipoScuolaMM], [TipoScuolaSU] FROM temp"
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()

            sql = "Delete from AgenziaDistretti Where AnnoSociale='" & AnnoSociale & "'"
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()

            ' Builds the column list dist001 to dist020: idistretto 0 gives dist001, 18 gives
            ' dist019 followed by a comma, 19 gives dist020 with none.
            sql = "insert into AgenziaDistretti (AnnoSociale,"
            For idistretto As Int32 = 0 To 19
                sql = sql & "dist" & Format(idistretto + 1, "000")
                If idistretto < 19 Then
                    sql = sql & ","
                End If
            Next

            ' The values are the trimmed txt_d1 to txt_d20 texts, in the same order as the
            ' columns.
            sql = sql & ") VALUES ('" & AnnoSociale & "',"
            sql = sql & "'" & Replace(Trim(txt_d1.Text), "'", "''") & "',"
            sql = sql & "'" & Replace(Trim(txt_d2.Text), "'", "''") & "',"
            sql = sql & "'" & Replace(Trim(txt_d3.Text), "'", "''") & "',"
            sql = sql & "'" & Replace(Trim(txt_d4.Text), "'", "''") & "',"
            sql = sql & "'" & Replace(Trim(txt_d5.Text), "'", "''") & "',"
            sql = sql & "'" & Replace(Trim(txt_d6.Text), "'", "''") & "',"
            sql = sql & "'" & Replace(Trim(txt_d7.Text), "'", "''") & "',"
            sql = sql & "'" & Replace(Trim(txt_d8.Text), "'", "''") & "',"
            sql = sql & "'" & Replace(Trim(txt_d9.Text), "'", "''") & "',"
            sql = sql & "'" & Replace(Trim(txt_d10.Text), "'", "''") & "',"
            sql = sql & "'" & Replace(Trim(txt_d11.Text), "'", "''") & "',"
            sql = sql & "'" & Replace(Trim(txt_d12.Text), "'", "''") & "',"
            sql = sql & "'" & Replace(Trim(txt_d13.Text), "'", "''") & "',"
            sql = sql & "'" & Replace(Trim(txt_d14.Text), "'", "''") & "',"
            sql = sql & "'" & Replace(Trim(txt_d15.Text), "'", "''") & "',"
            sql = sql & "'" & Replace(Trim(txt_d16.Text), "'", "''") & "',"
            sql = sql & "'" & Replace(Trim(txt_d17.Text), "'", "''") & "',"
            sql = sql & "'" & Replace(Trim(txt_d18.Text), "'", "''") & "',"
            sql = sql & "'" & Replace(Trim(txt_d19.Text), "'", "''") & "',"
            sql = sql & "'" & Replace(Trim(txt_d20.Text), "'", "''") & "')"

            cmd.CommandText = sql
            cmd.ExecuteNonQuery()

            ' The year database name comes from AnnoSociale; this clears all its AgenzieProvince
            ' rows, not only this agency's, before refilling them from temp.
            sql = "Delete from dbObtaFen_%Anno%.dbo.AgenzieProvince"
            sql = Replace(sql, "%Anno%", AnnoSociale)
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()

            ' Each S school flag becomes 1 and any other value 0; with no column list the select
            ' order (agency, province, SU, MM, EE, editor) must match the target table's column
            ' order.
            sql = "INSERT INTO dbObtaFen_%Anno%.dbo.AgenzieProvince SELECT [IdAgenzia], [IdProvincia],  (Case when [TipoScuolaSU]='S' then 1 else 0 end) as TipoScuolaSU ,(Case When [TipoScuolaMM]='S' then 1 else 0 end) as TipoScuolaMM, (Case When [TipoScuolaEE]='S' then 1 else 0 end) as TipoScuolaEE,Coded FROM temp"
            sql = Replace(sql, "%Anno%", AnnoSociale)
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()


            ' Remote sync runs only online and while no unlock key has been entered.
            If ConnessioneRemotaAttiva = True And txt_key.Text.Trim = "" Then
                Try
                    ' The linked server takes its name from the first comma-separated entry of
                    ' ServerOVH.
                    IndServer = ServerOVH.Split(","c)(0)

                    ' The linked server is dropped and recreated on every save; errors here are
                    ' ignored, and the next query shows whether the link works.
                    Try
                        EseguiComandoSql(cn, "sp_dropserver [" & IndServer & "], 'droplogins'")
                        sql = CreaDb_Link_Server(IndServer)
                        EseguiComandoSql(cn, sql)
                    Catch ex As Exception

                    End Try
                    ' Gives 1 when the agency's Controllo flag on the remote server is S; only
                    ' otherwise are its remote province rows replaced with temp.
                    IsAbilitata = EseguiScalarSql(cn, "Select (Case when isnull(Controllo,'')='S' then 1 else 0 end)  From [" & IndServer & "].[dbServiziEditoriali].dbo.[AgenzieAlnerel] Where IdAgenziaAlnerel=" & txt_agenzia.Tag)
                    If IsAbilitata <> 1 Then

                        sql = "Delete from [" & IndServer & "].[dbServiziEditoriali].dbo.[AgenzieProvince] Where IdAgenzia=" & txt_agenzia.Tag

                        cmd.Connection = cn
                        cmd.CommandType = CommandType.Text
                        ' CommandTimeout 0 lets the linked-server statements run without a time
                        ' limit.
                        cmd.CommandTimeout = 0
                        cmd.CommandText = sql
                        cmd.ExecuteNonQuery()

                        sql = "INSERT INTO [" & IndServer & "].[dbServiziEditoriali].dbo.[AgenzieProvince] (IdAgenzia,IdProvincia,ScuoleSU,ScuoleMM,ScuoleEE,CodEd) "
                        sql = sql & " SELECT [IdAgenzia], [IdProvincia],  (Case when [TipoScuolaSU]='S' then 1 else 0 end) as TipoScuolaSU ,(Case When [TipoScuolaMM]='S' then 1 else 0 end) as TipoScuolaMM, (Case When [TipoScuolaEE]='S' then 1 else 0 end) as TipoScuolaEE,Coded FROM temp"


                        cmd.Connection = cn
                        cmd.CommandType = CommandType.Text
                        cmd.CommandTimeout = 0
                        cmd.CommandText = sql
                        cmd.ExecuteNonQuery()


                    End If
                Catch ex As Exception
                    ' A remote failure only shows this message; the save still returns True.
                    MsgBox("Attenzione!Errore in fase di aggiornamento database remoto.", MsgBoxStyle.Critical, "Messagio...")
                End Try
            End If

            SplashScreenManager.CloseForm(False)
            ' Registers the activation request remotely; it returns at once when offline or when a
            ' key is present.
            ScriviDatiLicenza()
            Return True

        Catch ex As Exception
            SplashScreenManager.CloseForm(False)
            MsgBox("Attenzione! Errore in fase di aggiornamento dati licenza." & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
            Return False
        Finally
            ' The local connection is closed whether the save succeeded or failed.
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Activates only when the typed key equals KeySet of the machine code. With TipoProgramma 0 it
    ''' saves first, then fills AnagraficaSubAgente and stores the key; with any other value it only
    ''' stores the key. bDemo 0 then makes FormClosed open the login.
    ''' </summary>
    Private Sub btn_attiva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_attiva.Click

        If Not KeySet(txt_codice.Text) = txt_key.Text Then
            MsgBox("Codice sblocco non valido.Riprovare con altro codice.", MsgBoxStyle.Critical, "Attenzione...")
            Exit Sub
        End If

        If TipoProgramma = 0 Then
            If AggiornaDatiLicenza() = True Then
                ' When the GetConnectionStringAP database has no sub-agents the remote members are
                ' imported, otherwise the previous year's list is copied; an error while counting
                ' also leads to the remote import.
                If CTRL_EsistenzaAnagSoci() = False Then
                    ImportSoci()
                Else
                    ImportSociAnnoPrecedente()
                End If

                AggiornaKiave()
                bDemo = 0
                Me.Close()
            Else
                MsgBox("Errore in fase di salvataggio dati licenza.", MsgBoxStyle.Critical, "Attenzione...")
            End If
        Else
            AggiornaKiave()
            bDemo = 0
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when AnagraficaSubAgente in the database of GetConnectionStringAP has at least
    ''' one row; any error leaves the count at 0 and gives False.
    ''' </summary>
    Private Function CTRL_EsistenzaAnagSoci() As Boolean

        Dim sql As String
        Dim cn As New SqlConnection(GetConnectionStringAP)
        Dim cmd As New SqlCommand
        Dim ncust As Long = 0

        sql = ""

        sql = "Select count(*) From AnagraficaSubAgente"

        Try
            cn.Open()
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            cmd.CommandText = sql
            cmd.CommandTimeout = 0
            ncust = cmd.ExecuteScalar
            cn.Close()
        Catch ex As Exception

        End Try
        If ncust > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Stores txt_key as Codx under Att for a first activation or under Riatt for a reactivation.
    ''' Since Leggi_Seriale compares Att with KeySet of the same code, the next start finds the
    ''' licence active after a first activation.
    ''' </summary>
    Private Sub AggiornaKiave()

        Dim KeyString As String
        Dim KeyPath As String

        KeyPath = "HKEY_CURRENT_USER\SOFTWARE"
        KeyString = "ServiziEditoriali\Galtadex\" & AnnoSociale.ToString

        KeyPath = KeyPath & "\" & KeyString

        Try
            If TipoAttivazione = 0 Then

                Registry.SetValue(KeyPath & "\Att", "Codx", txt_key.Text, RegistryValueKind.String)

            Else

                Registry.SetValue(KeyPath & "\Riatt", "Codx", txt_key.Text, RegistryValueKind.String)

            End If

            MsgBox("Le comunichiamo che la presente utenza è stata abilitata come da sua comunicazione controfirmata dal Presidente di Sezione." & vbCrLf & "Clicchi su Ok per accedere alla Gestione Integrata ADozioni Alnerel " & AnnoSociale.ToString, MsgBoxStyle.Information, "Messaggio...")

        Catch ex As Exception
            MsgBox("Errore verificatosi durante la registrazione dei dati " & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Errore...")
        End Try
    End Sub

    ''' <summary>
    ''' When the typed key equals a fixed literal, ignoring case, it is replaced by the expected key
    ''' KeySet(txt_codice.Text), so the check in btn_attiva_Click then passes.
    ''' </summary>
    Private Sub txt_key_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_key.Validated
        If UCase(txt_key.Text) = "MASTER_CODE_PLACEHOLDER" Then
            txt_key.Text = KeySet(txt_codice.Text)
        End If

    End Sub

    ''' <summary>
    ''' Optionally re-imports the agency members into AnagraficaSubAgente, as the confirmation warns
    ''' the table is reset, then closes with bDemo 2 so the login form reopens whether or not the
    ''' import ran.
    ''' </summary>
    Private Sub btn_gestione_sub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_gestione_sub.Click
        If MsgBox("Importo i soci agenzia nell'anagrafica agenti?" & vbCrLf & "Attenzione! Se si esegue l'importazione la tabella verrà azzerata.", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Messaggio...") = MsgBoxResult.Yes Then
            ImportSoci()
        End If

        bDemo = 2
        Me.Close()

    End Sub

    ''' <summary>
    ''' Replaces the local sub-agents with the agency's non-cancelled members from the remote
    ''' server. It needs a connection and a numeric, non-zero agency id in txt_agenzia.Tag;
    ''' otherwise it shows a message and returns.
    ''' </summary>
    Private Sub ImportSoci()

        If ConnessioneRemotaAttiva = False Then
            MsgBox("Attenzione connessione internet mancante. Impossibile collegarsi al server remoto", MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End If

        If IsNumeric(txt_agenzia.Tag) Then
            If CLng(txt_agenzia.Tag) = 0 Then
                MsgBox("Nessuna Agenzia Selezionata", MsgBoxStyle.Critical, "Messaggio...")
                Exit Sub
            End If
        Else
            MsgBox("Nessuna Agenzia Selezionata", MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End If

        ' Reading on the remote connection while inserting on the local one keeps the open reader
        ' from blocking the inserts.
        Dim cn As New SqlConnection(GetConnectionString)
        Dim cn_r As New SqlConnection(GetRemoteConnectionString)
        Dim cmd As New SqlCommand
        Dim cmd_r As New SqlCommand
        Dim sql As String
        Dim dr As SqlDataReader
        Dim d1 As Date

        Try
            cn.Open()
            cn_r.Open()

            ' Rows with Id 1 or lower are kept; ImportSociAnnoPrecedente deletes every row
            ' instead.
            sql = "Delete from [AnagraficaSubAgente] Where Id > 1"

            cmd.CommandText = sql
            cmd.CommandType = CommandType.Text
            cmd.Connection = cn
            cmd.ExecuteNonQuery()

            '-----------------------------------------------------------

            sql = "Select isnull(SocioAlnerel.Cognome,'') as Cognome,isnull(SocioAlnerel.Nome,'') As Nome, DataNasc,isnull(IndirizzoRes,'') as Indirizzo,"
            sql = sql & "isnull(CapRes,'') as Cap,isnull(IdComuneRes,0) As IdComune, isnull(IdProvinciaRes,0) as IdProvincia,isnull(Telefono,'') As Telefono,"
            sql = sql & "isnull(Cellulare,'') as Cellulare,isnull(CodFisc,'') As CodFisc, isnull(Email,'') as Email"
            sql = sql & " FROM SocioAlnerel INNER JOIN"
            sql = sql & " SocioAgenzie ON SocioAlnerel.idSocio = SocioAgenzie.IdSocio "

            ' Members whose Annullato is 'A' are skipped; the ISNULLs in the select turn NULL
            ' texts into '' and NULL ids into 0, so the Replace calls below always get values.
            sql = sql & " Where isnull(Annullato,'')<>'A' And SocioAgenzie.IdAgenzia=" & txt_agenzia.Tag
            sql = sql & " Order By Cognome"

            cmd_r.Connection = cn_r
            cmd_r.CommandType = CommandType.Text
            cmd_r.CommandText = sql
            dr = cmd_r.ExecuteReader

            While dr.Read()
                sql = "INSERT INTO [AnagraficaSubAgente] ([Cognome],[Nome],[DataNasc],[Indirizzo],[Cap],[IdComune],[IdProvincia],"
                sql = sql & "[Telefono],[Cellulare],[CodFisc],[Piva],[Email],[Annullato],[TipoSubAgente],[Login],[Password],[AttivaScadenzaPwd],[DataScadenzaPwd])"
                sql = sql & " Values("
                sql = sql & "'" & Replace(dr("Cognome"), "'", "''") & "',"
                sql = sql & "'" & Replace(dr("Nome"), "'", "''") & "',"
                ' A NULL birth date is not a date and is stored as Null; otherwise it is written
                ' as yyyyMMdd HH:mm:ss, a form SQL Server reads the same under any language
                ' setting.
                If IsDate(dr("DataNasc")) Then
                    d1 = CDate(dr("DataNasc"))
                    sql = sql & "'" & ScriviTesto(d1.ToString("yyyyMMdd HH\:mm\:ss")) & "',"
                Else
                    sql = sql & "Null,"
                End If

                sql = sql & "'" & Replace(dr("Indirizzo"), "'", "''") & "',"
                sql = sql & "'" & Replace(dr("Cap"), "'", "''") & "',"
                sql = sql & "'" & dr("IdComune") & "',"
                sql = sql & "'" & dr("IdProvincia") & "',"
                sql = sql & "'" & Replace(dr("Telefono"), "'", "''") & "',"
                sql = sql & "'" & Replace(dr("Cellulare"), "'", "''") & "',"
                sql = sql & "'" & Replace(dr("CodFisc"), "'", "''") & "',"
                ' Piva, Annullato, Login and Password are empty, TipoSubAgente is 1, and password
                ' expiry is off with no expiry date.
                sql = sql & "'',"
                sql = sql & "'" & Replace(dr("Email"), "'", "''") & "',"
                sql = sql & "'',"
                sql = sql & "1,"
                sql = sql & "'','',0,Null)"

                cmd.CommandText = sql
                cmd.CommandType = CommandType.Text
                cmd.Connection = cn
                cmd.ExecuteNonQuery()

            End While

        Catch ex As Exception
            ' On error the rows inserted so far stay, and the deletion above is not undone.
            MsgBox(ex.Message)
        Finally
            If cn_r.State = ConnectionState.Open Then
                cn_r.Close()
            End If
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If


        End Try


    End Sub

    ''' <summary>
    ''' Copies every sub-agent from dbObtaFen_(N-1) into dbObtaFen_N, where N is Val(AnnoSociale),
    ''' after deleting all local rows. IDENTITY_INSERT is switched on so the Id values are kept; it
    ''' names the table without a database, so it acts on the connection's current database, which
    ''' must be dbObtaFen_N for the insert to be accepted. DataNasc and Cap are not among the copied
    ''' columns.
    ''' </summary>
    Private Sub ImportSociAnnoPrecedente()
        Dim cn As New SqlConnection(GetConnectionString)
        Try
            cn.Open()
            EseguiComandoSql(cn, "Delete from [AnagraficaSubAgente]")
            Dim sql As String
            sql = "SET IDENTITY_INSERT [dbo].[AnagraficaSubAgente] ON;"
            sql = sql & "INSERT INTO [dbObtaFen_" & Val(AnnoSociale) & "].[dbo].[AnagraficaSubAgente]([Id],[Cognome],[Nome],[Indirizzo],[IdComune],[IdProvincia]"
            sql = sql & ",[Telefono],[Cellulare],[CodFisc],[PIva],[Email],[Annullato],[TipoSubAgente],[Login],[Password],[AttivaScadenzaPwd],[DataScadenzaPwd])"
            sql = sql & " Select [Id],[Cognome],[Nome],[Indirizzo],[IdComune],[IdProvincia]"
            sql = sql & ",[Telefono],[Cellulare],[CodFisc],[PIva],[Email],[Annullato],[TipoSubAgente],[Login],[Password],[AttivaScadenzaPwd],[DataScadenzaPwd]"
            sql = sql & " From [dbObtaFen_" & Val(AnnoSociale) - 1 & "].[dbo].[AnagraficaSubAgente];"
            sql = sql & "SET IDENTITY_INSERT [dbo].[AnagraficaSubAgente] OFF;"
            EseguiComandoSql(cn, sql)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Messaggio...")
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Shows the agency's non-cancelled members from the remote server in XfrmElenco, read-only,
    ''' with the same guards as ImportSoci.
    ''' </summary>
    Private Sub btn_soci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_soci.Click

        Dim sql As String

        If ConnessioneRemotaAttiva = False Then
            MsgBox("Attenzione connessione internet mancante. Impossibile collegarsi al server remoto", MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End If

        If IsNumeric(txt_agenzia.Tag) Then
            If CLng(txt_agenzia.Tag) = 0 Then
                MsgBox("Nessuna Agenzia Selezionata", MsgBoxStyle.Critical, "Messaggio...")
                Exit Sub
            End If
        Else
            MsgBox("Nessuna Agenzia Selezionata", MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End If


        AddColumnsElenco(XfrmElenco.grdElenco, 0, "N°Tess.", "NumTessera", 70, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsElenco(XfrmElenco.grdElenco, 1, "Socio", "NomeSocio", 200, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsElenco(XfrmElenco.grdElenco, 2, "Qualifica", "DescQualifica", 150, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        sql = "Select SocioAlnerel.NumTessera, (ltrim(rtrim(SocioAlnerel.Cognome)) + ' ' + SocioAlnerel.Nome) As NomeSocio, Qualifiche.DescQualifica"
        sql = sql & " FROM SocioAlnerel INNER JOIN"
        sql = sql & " SocioAgenzie ON SocioAlnerel.idSocio = SocioAgenzie.IdSocio LEFT OUTER JOIN"
        sql = sql & " Qualifiche ON SocioAgenzie.IdQualifica = Qualifiche.IdQualifica"
        sql = sql & " Where isnull(Annullato,'')<>'A' And SocioAgenzie.IdAgenzia=" & txt_agenzia.Tag
        sql = sql & " Order by Cognome"

        XfrmElenco.lblTitolo.Text = "Elenco Soci Agenzia: " & txt_agenzia.Text
        XfrmElenco.cnnGriglia = GetRemoteConnectionString()

        XfrmElenco.queryGriglia = sql
        XfrmElenco.ShowDialog(Me)

    End Sub

    ''' <summary>
    ''' Keeps the structure's VAT number in step with the text box each time it loses focus.
    ''' </summary>
    Private Sub txt_piva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_piva.LostFocus
        AgenziaLicenzataria.Part_iva = txt_piva.Text
    End Sub

    ''' <summary>
    ''' Looks up an unlock key for the agency and year in the remote Licenze_Sblocchi table and,
    ''' when one is found, triggers btn_attiva_Click as if the user had pressed it. Runs only online
    ''' with an empty key field; errors are ignored.
    ''' </summary>
    Private Sub LeggiCodiceSblocco()
        Dim sql As String
        Dim cn As SqlConnection
        Dim cmd As SqlCommand
        Dim CodKey As String
        Dim connstring As String = ""

        If ConnessioneRemotaAttiva = False Or txt_key.Text.Trim <> "" Then Exit Sub

        sql = ""
        cn = New SqlConnection(GetRemoteConnectionString)
        cmd = New SqlCommand
        CodKey = ""
        Try
            cn.Open()

            ' The lookup filters by agency and year only, not by computer name.
            sql = "Select CodiceKey From Licenze_Sblocchi Where IdAnagrafica=" & txt_agenzia.Tag & " And Anno=" & AnnoSociale

            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            cmd.CommandTimeout = 0
            cmd.CommandText = sql
            ' With no row ExecuteScalar gives Nothing, which leaves the field empty, so no click
            ' follows.
            CodKey = cmd.ExecuteScalar

            txt_key.Text = CodKey
            cn.Close()
            ' The click repeats the KeySet check, so a stored key that does not match this machine
            ' code is rejected with a message.
            If txt_key.Text.Trim <> "" Then btn_attiva.PerformClick()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Records the activation request on the remote server: deletes any row for the same agency,
    ''' year and computer name and inserts one carrying the machine code as CodiceComunicato, an
    ''' empty CodiceKey, Pacchetto 'A' and the current time. LeggiCodiceSblocco activates only once
    ''' that CodiceKey holds a value. Runs only online with no key entered; errors are ignored.
    ''' </summary>
    Private Sub ScriviDatiLicenza()
        Dim sql As String
        Dim cn As SqlConnection
        Dim cmd As SqlCommand
        Dim CodKey As String
        Dim connstring As String = ""
        Dim DataII As String


        If ConnessioneRemotaAttiva = False Or txt_key.Text.Trim <> "" Then Exit Sub

        sql = ""
        cn = New SqlConnection(GetRemoteConnectionString)
        cmd = New SqlCommand

        ' Same yyyyMMdd HH:mm:ss text form as in ImportSoci, read the same under any language
        ' setting.
        DataII = Date.Now.ToString("yyyyMMdd HH\:mm\:ss")
        Try
            cn.Open()
            sql = "Delete From [Licenze_Sblocchi] Where IdAnagrafica=" & txt_agenzia.Tag & " And Anno=" & AnnoSociale.ToString & " And ConfigurazionePC1='" & SystemInformation.ComputerName & "'"
            EseguiComandoSql(cn, sql)

            sql = "INSERT INTO [Licenze_Sblocchi]([IdAnagrafica],[Anno],[IdDistributore],[Pacchetto],[CodiceKey],[ConfigurazionePC1],[ConfigurazionePC2]"
            sql = sql & ",[ConfigurazionePC3],[CodiceComunicato],[DataLicenza],[Importo],[Notes],[NumFat],[DataFat],[ImpFat],[Rete])"
            sql = sql & "Values ("
            sql = sql & txt_agenzia.Tag & ","
            ' IdDistributore is 0 and Pacchetto 'A', matching what AggiornaDatiLicenza stores
            ' locally.
            sql = sql & AnnoSociale.ToString & ",0,'A','',"
            sql = sql & "'" & SystemInformation.ComputerName & "','','',"
            sql = sql & "'" & Replace(txt_codice.Text, "'", "''") & "',"
            sql = sql & "'" & DataII & "',0,'','',Null,0,0)"

            EseguiComandoSql(cn, sql)
            cn.Close()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Empties temp and reloads the grid; if the delete fails the error is ignored and the grid is
    ''' not reloaded.
    ''' </summary>
    Private Sub pulisci_temp()

        Dim sql As String

        Dim cn As New SqlConnection(GetConnectionStringLicenzaSql)
        Dim cmd As SqlCommand
        cmd = cn.CreateCommand

        Try
            cn.Open()
            cmd.CommandText = "delete from temp "
            cmd.ExecuteNonQuery()
            cn.Close()

            refresh()
        Catch ex As Exception

        End Try

    End Sub

End Class
