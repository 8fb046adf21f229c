Option Compare Text

Imports System.Net
Imports System.IO
Imports CALRIRIA.DATABASE.MC2
Imports CALRIRIA.ObtaFen.WsLicenzeCalriria
Imports CALRIRIA.STRUTTURE

Partial Public Class Frm_Splash
    Inherits DevExpress.XtraSplashScreen.SplashScreen

    ''' <summary>
    ''' Validates the change-login form and then rewrites the user's record on the server. It
    ''' returns False with a message for the user in iMessaggio and focus on the field at fault, or
    ''' True once the server insert reports no error. Checks run in a fixed order and stop at the
    ''' first failure: new password, not "ADMIN", confirmation, match, recovery email, its
    ''' confirmation, match. Because both sides are trimmed and upper-cased, "abc " and "ABC" count
    ''' as equal.
    ''' </summary>
    Private Function InviaDatiCambioLogin(ByRef iMessaggio) As Boolean
        If String.IsNullOrEmpty(txt_Nuova_Password.Text) Then
            iMessaggio = "La Password Non puo Essere Vuota "
            txt_Nuova_Password.Focus()
            Return False
        End If

        If txt_Nuova_Password.Text.Trim.ToUpper = "ADMIN" Then
            iMessaggio = "La Password <b>ADMIN</b> non è una password Accettata"
            txt_Nuova_Password.Focus()
            Return False
        End If

        If String.IsNullOrEmpty(txt_Conferma_password.Text) Then
            iMessaggio = "La Password di conferma <b>Non puo Essere Vuota</b> "
            txt_Conferma_password.Focus()
            Return False
        End If

        If txt_Conferma_password.Text.Trim.ToUpper <> txt_Nuova_Password.Text.Trim.ToUpper Then
            iMessaggio = "La Password e La password di Conferma <b>NON COINCIDONO</b>"
            txt_Conferma_password.Focus()
            Return False
        End If

        If String.IsNullOrEmpty(txt_EmailRecupero_Cambia.Text) Then
            iMessaggio = "L'Email di Recupero Non puo Essere Vuota "
            txt_EmailRecupero_Cambia.Focus()
            Return False
        End If
        If String.IsNullOrEmpty(txt_EmailRecupero_Conferma.Text) Then
            iMessaggio = "L'Email di Conferma Non puo Essere Vuota "
            txt_EmailRecupero_Conferma.Focus()
            Return False
        End If
        If txt_EmailRecupero_Cambia.Text.Trim.ToUpper <> txt_EmailRecupero_Conferma.Text.Trim.ToUpper Then
            iMessaggio = "La Email Di Recuperp e L'Email di Conferma <b>NON COINCIDONO</b>"
            txt_EmailRecupero_Conferma.Focus()
            Return False
        End If

        ' The progress bar starts at 0 and each stage below adds 1, so a full run moves it through
        ' positions 1 to 5 before it is reset and hidden.
        LabelInfoCambiaPassword.Text = " Preparazione invio dati"
        LabelInfoCambiaPassword.Visible = True
        Progress_InviaDati.Position = 0
        Progress_InviaDati.Visible = True
        Application.DoEvents()

        Dim _Anagrafica As CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_ANAGRAFICA_SUBAGENTE
        Dim _AnagraficaLocal As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ANAGRAFICA_SUBAGENTE

        Progress_InviaDati.Position += 1
        Application.DoEvents()

        _Anagrafica = New CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_ANAGRAFICA_SUBAGENTE
        _AnagraficaLocal = New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ANAGRAFICA_SUBAGENTE

        ' The local record is looked up only by login. Only the first row returned is used further
        ' down.
        _AnagraficaLocal.Login = txt_login.Text
        _GenericError = ""
        LabelInfoCambiaPassword.Text = " Preparazione invio dati (Recupero Locale)"
        Progress_InviaDati.Position += 1
        Application.DoEvents()

        Dim _DttAnagrafica As DataTable = _AnagraficaLocal._GetRecord(_AnagraficaLocal, "", False, _GenericError)

        ' A missing local user ends the method before anything is sent to the server, so the
        ' remote record stays untouched.
        If _DttAnagrafica Is Nothing OrElse _DttAnagrafica.Rows.Count = 0 Then
            LabelInfoCambiaPassword.Text = "  ..."
            LabelInfoCambiaPassword.Visible = False
            Progress_InviaDati.Position = 0
            Progress_InviaDati.Visible = False
            Application.DoEvents()

            iMessaggio = "Utenza Locale  <b>Non Trovata</b>"
            Return False
        End If

        LabelInfoCambiaPassword.Text = " Preparazione invio dati (Aggancio Server)"
        Progress_InviaDati.Position += 1
        Application.DoEvents()

        ' The remote record is keyed by the agency of the current company plus the login. It is
        ' deleted first so that the insert below replaces it instead of adding a second row. The
        ' delete's error text is cleared before the insert and is never shown.
        _Anagrafica.Idagenzia = InfoAzienda._DatiAziendali.Idagenzia
        _Anagrafica.Login = txt_login.Text

        _GenericError = ""
        _Anagrafica._Cancella_ByIdAgenziaELogin(_Anagrafica, XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, _GenericError)

        ' Going through a DataView gives an independent copy of the local table. Columns can then
        ' be added and removed without altering _DttAnagrafica, which is still read from below.
        Dim _DttAnagraficaSave As DataTable = New DataView(_DttAnagrafica).ToTable

        ' Idagenzia exists only on the server side and is filled at the end of this block. The
        ' four columns removed next are left out of the row that is sent.
        _DttAnagraficaSave.Columns.Add("Idagenzia", System.Type.GetType("System.Int32"))

        _DttAnagraficaSave.Columns.Remove("isLoggato")
        _DttAnagraficaSave.Columns.Remove("DataLogin")
        _DttAnagraficaSave.Columns.Remove("DataLogOut")
        _DttAnagraficaSave.Columns.Remove("Denominazione")

        ' The confirmation fields' own text is stored, not the trimmed and upper-cased form used
        ' in the checks, so the password keeps its original case and spaces.
        _DttAnagraficaSave.Rows(0)("Password") = txt_Conferma_password.Text
        _DttAnagraficaSave.Rows(0)("Email") = txt_EmailRecupero_Conferma.Text

        _DttAnagraficaSave.Rows(0)("Cognome") = _DttAnagrafica.Rows(0)("Cognome")
        _DttAnagraficaSave.Rows(0)("DataNasc") = _DttAnagrafica.Rows(0)("DataNasc")
        _DttAnagraficaSave.Rows(0)("Indirizzo") = _DttAnagrafica.Rows(0)("Indirizzo")
        _DttAnagraficaSave.Rows(0)("Cap") = _DttAnagrafica.Rows(0)("Cap")
        _DttAnagraficaSave.Rows(0)("IdComune") = _DttAnagrafica.Rows(0)("IdComune")
        _DttAnagraficaSave.Rows(0)("IdProvincia") = _DttAnagrafica.Rows(0)("IdProvincia")
        _DttAnagraficaSave.Rows(0)("Cellulare") = _DttAnagrafica.Rows(0)("Cellulare")
        _DttAnagraficaSave.Rows(0)("CodFisc") = _DttAnagrafica.Rows(0)("CodFisc")
        _DttAnagraficaSave.Rows(0)("PIva") = _DttAnagrafica.Rows(0)("PIva")
        _DttAnagraficaSave.Rows(0)("Annullato") = _DttAnagrafica.Rows(0)("Annullato")
        _DttAnagraficaSave.Rows(0)("TipoSubAgente") = _DttAnagrafica.Rows(0)("TipoSubAgente")
        _DttAnagraficaSave.Rows(0)("AttivaScadenzaPwd") = _DttAnagrafica.Rows(0)("AttivaScadenzaPwd")
        _DttAnagraficaSave.Rows(0)("DataScadenzaPwd") = _DttAnagrafica.Rows(0)("DataScadenzaPwd")
        _DttAnagraficaSave.Rows(0)("isDeleted") = _DttAnagrafica.Rows(0)("isDeleted")
        _DttAnagraficaSave.Rows(0)("NumTessera") = _DttAnagrafica.Rows(0)("NumTessera")
        ' "idAgenzia" resolves to the "Idagenzia" column added above because DataTable column
        ' lookup falls back to a case-insensitive match when only one name fits.
        _DttAnagraficaSave.Rows(0)("idAgenzia") = InfoAzienda._DatiAziendali.Idagenzia

        LabelInfoCambiaPassword.Text = " Preparazione invio dati (Aggancio Server)."
        Progress_InviaDati.Position += 1
        Application.DoEvents()

        System.Threading.Thread.Sleep(2000)

        LabelInfoCambiaPassword.Text = " Preparazione invio dati (Aggancio Server).."
        Progress_InviaDati.Position += 1
        Application.DoEvents()

        _GenericError = ""
        _Anagrafica._InsertMassivo(_DttAnagraficaSave, XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, _GenericError)

        ' Controllo Se l'inserimento è andato bene
        LabelInfoCambiaPassword.Text = " Preparazione invio dati (Aggancio Server)..."
        Progress_InviaDati.Position += 1
        Application.DoEvents()

        System.Threading.Thread.Sleep(2000)

        ' Only the insert's outcome decides success. On failure the server's error text becomes
        ' the user message.
        If Not String.IsNullOrEmpty(_GenericError) Then
            LabelInfoCambiaPassword.Text = "  ..."
            LabelInfoCambiaPassword.Visible = False
            Progress_InviaDati.Position = 0
            Progress_InviaDati.Visible = False
            Application.DoEvents()
            iMessaggio = _GenericError
            Return False
        Else
            _GenericError = ""
            Dim _Hostname As String = System.Net.Dns.GetHostName()
            ' The notification mail is sent to the newly entered recovery address together with
            ' this machine's host name. Its outcome does not affect the True result.
            InvioMail("CAMBIOPWD", txt_EmailRecupero_Cambia.Text, "", _Hostname, "")

            LabelInfoCambiaPassword.Text = " "
            LabelInfoCambiaPassword.Visible = False
            Progress_InviaDati.Position = 0
            Progress_InviaDati.Visible = False
            Application.DoEvents()

            Return True
        End If

    End Function

    ''' <summary>
    ''' Fetches the remote "file.Dat" index, a "|"-separated list of file names. Every entry
    ''' starting with SQL_SCRIPT, in any case, is downloaded into the program folder, where
    ''' CercaFileSQL later picks it up.
    ''' </summary>
    Private Sub ScaricaScript()

        Dim pstrUrl As String = CalririaFTP.remoteUrlScript
        ' The program's folder (ModuloDirectory), where CercaFileSQL looks for the scripts.
        Dim pstrPathLocale As String = ModuloDirectory.ApplicationDirectory
        Dim pstrFileName As String = "file.Dat"

        Using objReq As System.Net.WebClient = New System.Net.WebClient

        Dim strFileList As String
        Using objReader As System.IO.StreamReader = New System.IO.StreamReader(objReq.OpenRead(pstrUrl & pstrFileName))
            strFileList = objReader.ReadToEnd
        End Using
        ' An empty index means there is nothing to download.
        If strFileList = "" Then Exit Sub
        Dim strSplitFilePerFile() As String = Split(strFileList, "|", -1, CompareMethod.Text)

        For intIndex = 0 To strSplitFilePerFile.Length - 1
            strSplitFilePerFile(intIndex) = strSplitFilePerFile(intIndex).Trim
            If strSplitFilePerFile(intIndex).Trim.Length > 0 AndAlso strSplitFilePerFile(intIndex).Trim.ToUpper.StartsWith("SQL_SCRIPT") Then
                ' Names containing characters invalid in a file name, which include path
                ' separators, are skipped. Every download therefore lands directly in
                ' pstrPathLocale.
                If strSplitFilePerFile(intIndex).IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then Continue For
                ' The label shows one dot-separated piece of the name. For "SQL_SCRIPT_01.txt" it
                ' shows "SQL_SCRIPT_01". Names containing CALRIRIA show the second piece instead.
                If strSplitFilePerFile(intIndex).ToUpper.Contains("CALRIRIA") Then
                    labelnfoAccesso.Text = "Inizio Download del file " & strSplitFilePerFile(intIndex).Split(".")(1)
                Else
                    labelnfoAccesso.Text = "Inizio Download del file " & strSplitFilePerFile(intIndex).Split(".")(0)
                End If
                Application.DoEvents()
                objReq.DownloadFile(pstrUrl & strSplitFilePerFile(intIndex), pstrPathLocale & strSplitFilePerFile(intIndex))
            End If
        Next
        End Using

    End Sub
    ''' <summary>
    ''' Runs the downloaded SQL scripts found in the program folder in two passes: first the DATI
    ''' database scripts, then those for CMS. When iflagCancellaFile is True, executed files are
    ''' deleted so they are not run again on the next start.
    ''' </summary>
    Private Sub CercaFileSQL(ByVal iflagCancellaFile As Boolean)
        labelnfoAccesso.Text = "Ricerca Aggiornamenti Database "
        Application.DoEvents()

        Dim _arrFiles() As String = ReadWriteUtility.MyFile.ListFile(ModuloDirectory.ApplicationDirectory, "SQL_SCRIPT*.txt")

        ' With no files the message is shown and the loop below simply does not run. The CMS pass
        ' still follows.
        If _arrFiles.Length = 0 Then
            labelnfoAccesso.Text = "Nessun Aggiornamento Database DATI "
            Application.DoEvents()

        End If

        For i As Integer = 0 To _arrFiles.Length - 1
            ' Paths containing "CMS" (case-sensitive, since String.Contains ignores Option
            ' Compare) are skipped here. The second pass handles the SQL_Script_CMS files.
            If _arrFiles(i).Contains("CMS") Then Continue For
            ' The counter is the file's 1-based position in the list, so skipped CMS files still
            ' consume numbers.
            labelnfoAccesso.Text = "Inizio Esecuzione " & Math.Abs(i + 1) & "  Aggiornamento Database DATI "
            Application.DoEvents()

            Dim _Script As String = ReadWriteUtility.MyFile.ReadFile(_arrFiles(i))

            Dim cEsegui As CALRIRIA.DATABASE.Query.Application.EseguiComando = New CALRIRIA.DATABASE.Query.Application.EseguiComando

            _GenericError = ""
            cEsegui.EseguiScript(_Script, _GenericError)
            ' A DATI script is deleted only if it ran with no error text. A failed script stays on
            ' disk and is retried at the next call.
            If iflagCancellaFile AndAlso _GenericError = "" Then
                ReadWriteUtility.MyFile.DeleteFile(_arrFiles(i))
            End If
        Next

        Dim _arrFiles_CMS() As String = ReadWriteUtility.MyFile.ListFile(ModuloDirectory.ApplicationDirectory, "SQL_Script_CMS*.txt")
        If _arrFiles_CMS.Length = 0 Then
            labelnfoAccesso.Text = "Nessun Aggiornamento Database CMS "
            Application.DoEvents()
        End If
        For i As Integer = 0 To _arrFiles_CMS.Length - 1

            labelnfoAccesso.Text = "Inizio Esecuzione " & Math.Abs(i + 1) & "  Aggiornamento Database CMS "
            Application.DoEvents()
            Dim _ScriptCMS As String = ReadWriteUtility.MyFile.ReadFile(_arrFiles_CMS(i))

            Dim cEseguiCms As CALRIRIA.DATABASE.Query.Application.EseguiComando = New CALRIRIA.DATABASE.Query.Application.EseguiComando


            _GenericError = ""
            cEseguiCms.EseguiScript_CMS(_ScriptCMS, _GenericError)
            ' Here deletion does not depend on _GenericError, so a CMS script is removed after one
            ' attempt whatever its outcome.
            If iflagCancellaFile Then
                ReadWriteUtility.MyFile.DeleteFile(_arrFiles_CMS(i))
            End If
        Next

    End Sub
    ''' <summary>
    ''' Returns False when either login or password is empty or only spaces. It does not report
    ''' which one.
    ''' </summary>
    Private Function VerificaCampi() As Boolean
        Dim _esitoVerifica As Boolean = True

        If txt_login.Text.Trim.Length = 0 Then
            _esitoVerifica = False
        End If
        If txt_Password.Text.Trim.Length = 0 Then
            _esitoVerifica = False
        End If

        Return _esitoVerifica

    End Function
    ''' <summary>
    ''' Loads the Enasarco parameters for the current calendar year and applies each row to the
    ''' company data. It then rebuilds InfoAzienda._DatiAziendali for its social year. _Dt must not
    ''' be Nothing, or Rows throws.
    ''' </summary>
    Private Sub ControllaEnasarco()

        Dim _Dt As DataTable

        _GenericError = ""
        Progress_Login.EditValue += 1
        Application.DoEvents()

        _Dt = CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.DIZ.GALTADEX_DIZ_ENASARCO.GetRecord(Now.Year, InfoUtente.FlagConnessioneRemotaTest, _GenericError)

        For i As Integer = 0 To _Dt.Rows.Count - 1
            ' Each column goes through CDbl/CInt, so a DBNull value in any of them throws. Each
            ' row also advances the login progress bar, so the total step count depends on the row
            ' count.
            InfoAzienda._DatiAziendali.ModificaValorienasarco(CDbl(_Dt.Rows(i)("Aliquota")), CDbl(_Dt.Rows(i)("MinimaleMono")), CDbl(_Dt.Rows(i)("MinimalePluri")), CDbl(_Dt.Rows(i)("MassimaleMono")), CDbl(_Dt.Rows(i)("MassimalePluri")), CInt(_Dt.Rows(i)("Anno")), _GenericError)
            Progress_Login.EditValue += 1
            Application.DoEvents()
        Next

        ' AnnoSociale is read from the existing object before it is replaced. The new instance is
        ' therefore built for the same social year, after all the rows above have been applied.
        InfoAzienda._DatiAziendali = New CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria(CInt(InfoAzienda._DatiAziendali.AnnoSociale))

        Progress_Login.EditValue += 1
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Loads the zones of the logged-in user. CALRIRIA.STRUTTURE.Utente.UtenteConnesso must already
    ''' hold that user's IdLogin.
    ''' </summary>
    Private Sub InizializzaZonaAgenti()

        Progress_Login.EditValue += 1
        Application.DoEvents()

        _GenericError = ""

        InfoAgenzia._cZonaAgenti.IdSubAgente = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin
        ' The result replaces the shared current-year zone table that other screens read.
        InfoDataTable.DATI.AgenzieSubAgenti._DtZonaAgenti_AnnoCorrente = InfoAgenzia._cZonaAgenti._GetRecord(InfoAgenzia._cZonaAgenti, False, "", _GenericError)

    End Sub
    ''' <summary>
    ''' Runs four loaders in a fixed order: province list, full province data, publishers, adoption
    ''' publishers. The bar advances five steps in all.
    ''' </summary>
    Private Sub InizializzaAgenzieProvince()
        _GenericError = ""

        Progress_Login.EditValue += 1
        Application.DoEvents()

        labelnfoAccesso.Text = " Caricamento Province..."
        CALRIRIA.CARICAMENTODATI.AgenzieProvince.CaricaAgenzieProvinceElenco()


        Progress_Login.EditValue += 1
        Application.DoEvents()
        CALRIRIA.CARICAMENTODATI.AgenzieProvince.CaricaAgenziaProvinceCompleto()

        Progress_Login.EditValue += 1
        Application.DoEvents()
        CALRIRIA.CARICAMENTODATI.Editori.CaricaEditori()

        Progress_Login.EditValue += 1
        Application.DoEvents()
        CALRIRIA.CARICAMENTODATI.Editori.CaricaEditoriAdozionali()

        Progress_Login.EditValue += 1
        labelnfoAccesso.Text = " Caricamento Province..."
        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Loads school types ordered by CodTipoSc. A "@" placeholder row is then placed first so that
    ''' bound lists open on the prompt text.
    ''' </summary>
    Private Sub InizializzaTipoScuola()

        _GenericError = ""

        InfoDataTable.DATI.TipiScuola._DttTipiScuola = InfoTipoScuola._cTipoScuola._GetRecord(InfoTipoScuola._cTipoScuola, False, " CodTipoSc", _GenericError)
        Dim _row As DataRow

        Progress_Login.EditValue += 1
        Application.DoEvents()

        _row = InfoDataTable.DATI.TipiScuola._DttTipiScuola.NewRow
        _row("CodTipoSc") = "@"
        _row("DescTipoScuola") = "-- Effettuare una scelta --"
        ' InsertAt(0) puts the placeholder ahead of the sorted rows. It stays first because the
        ' table is not re-sorted.
        InfoDataTable.DATI.TipiScuola._DttTipiScuola.Rows.InsertAt(_row, 0)

        labelnfoAccesso.Text = " Caricamento Tipo Scuola.."
        Progress_Login.EditValue += 1
        Application.DoEvents()

        ' The view is created after the insert, so it includes the placeholder row.
        InfoDataTable.DATI.TipiScuola._DwTipiScuola = New DataView(InfoDataTable.DATI.TipiScuola._DttTipiScuola)

    End Sub
    Private Sub InizializzaCombinazioniSpecializzaioni()

        Progress_Login.EditValue += 1
        Application.DoEvents()
        _GenericError = ""
        CALRIRIA.CARICAMENTODATI.CombinazioniTipoSpecializzazioni.CaricaDatiTutti(_GenericError)

    End Sub
    ''' <summary>
    ''' Advances the bar by 2 before and after loading, 4 steps in all. The last label text appears
    ''' at the next message pump because no DoEvents follows it.
    ''' </summary>
    Private Sub InizializzaAdozioniRaggruppate()

        Progress_Login.EditValue += 2
        labelnfoAccesso.Text = " Prelievo Mappe ..."
        Application.DoEvents()
        _GenericError = ""

        CALRIRIA.CARICAMENTODATI.Adozioni.CaricaAdozioniRaggruppate()
        Progress_Login.EditValue += 2
        labelnfoAccesso.Text = " Prelievo Mappe ...."

    End Sub
    ''' <summary>
    ''' Loads the school map and then its SOSTITUZIONE variant, advancing the bar 4 steps in total.
    ''' </summary>
    Private Sub InizializzaTuttaMappaScuola()

        Progress_Login.EditValue += 2
        labelnfoAccesso.Text = " Prelievo Mappe ...."
        Application.DoEvents()
        _GenericError = ""

        CALRIRIA.CARICAMENTODATI.MappaScuole.CaricaMappaScuola()
        Progress_Login.EditValue += 1
        labelnfoAccesso.Text = " Prelievo Mappe Sostituzione ...."
        Application.DoEvents()
        _GenericError = ""
        CALRIRIA.CARICAMENTODATI.SOSTITUZIONE.MappaScuole.CaricaMappaScuola()
        Progress_Login.EditValue += 1

        Application.DoEvents()

    End Sub
    Private Sub CaricaToolBar()
        CALRIRIA.CARICAMENTODATI.CNF.AzioniToolBar.CaricatoolBar()
    End Sub
    ''' <summary>
    ''' Shared grid templates are loaded first, then those of the logged-in user selected by
    ''' IdLogin.
    ''' </summary>
    Private Sub CaricaTemplateGriglia()
        CALRIRIA.CARICAMENTODATI.CNF.TemplateGriglia.CaricaTemplateGriglia()
        CALRIRIA.CARICAMENTODATI.CNF.TemplateGriglia_Utenti.CaricaTemplateGriglia(CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin)
    End Sub
    ''' <summary>
    ''' Asks the licence web service for the grid definitions under code "GALTADEX" and passes them
    ''' to SincronizzaTemplateGrigliaAmministratore. Any exception, such as a network failure, is
    ''' swallowed, and the synchronisation is then skipped so login can continue.
    ''' </summary>
    Private Sub ControlloGriglie()
        Dim Service As CALRIRIA.ObtaFen.WsLicenzeCalriria.Service = New CALRIRIA.ObtaFen.WsLicenzeCalriria.Service
        Dim keyCode As String = "GALTADEX"


        Try
            Dim _Griglia = Service.GetGrigliaByIdETipoSoftware("YOUR_GRID_SERVICE_KEY", -1, keyCode, _GenericError)

            SincronizzaTemplateGrigliaAmministratore(_Griglia)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Replaces the local distributor/promoter grouping table with the server's contents: read
    ''' remote, truncate local, bulk insert. This method advances Progress_Login through Position
    ''' rather than EditValue.
    ''' </summary>
    Private Sub ControlloDistributoriPromotori()
        Dim Classe As CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali.TBL_RaggDistrProm = New CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali.TBL_RaggDistrProm
        Dim ClasseLocale As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_RaggDistrProm = New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_RaggDistrProm
        Dim Dtt As DataTable

        _GenericError = ""

        Progress_Login.Position += 1
        Application.DoEvents()
        Dtt = Classe._GetRecord(CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, _GenericError)

        ' Clearing the error before the truncate means the local table is emptied even if the
        ' remote read reported an error.
        _GenericError = ""
        Progress_Login.Position += 1
        Application.DoEvents()
        ClasseLocale._Truncate(_GenericError)

        Progress_Login.Position += 1
        Application.DoEvents()
        ClasseLocale._InsertMassivo(Dtt, _GenericError)
    End Sub

End Class
