Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO

Module modPrivato
    Public PasswordDB As String = "DB_PASSWORD_PLACEHOLDER"
    ''' <summary>
    ''' Serverdb and Userdb start empty and are filled from the SERVER= and USER= lines of
    ''' ObtaFen.Ini by Leggi_File_Ini. Every local connection string reads them, so that file must
    ''' be read before any of them is built.
    ''' </summary>
    Public Serverdb As String = ""
    ''' <summary>
    ''' Base catalog name. GetConnectionString and GetConnectionStringAP append "_" and a year to
    ''' it, so each social year lives in its own database.
    ''' </summary>
    Public Nomedb As String = "dbObtaFen"
    Public Userdb As String = ""
    Public m_ChildFormNumber As Integer

    Public bDemo As Byte
    Public Demo As Integer

    Public TipoAttivazione As Integer
    Public DataScadenza As Date = "27/11/2014"

    ''' <summary>
    ''' Must hold a numeric year: GetConnectionString embeds it as text, GetConnectionStringAP
    ''' passes it through Val, and Determina_ProgContatoreRemoto passes it through CDbl.
    ''' </summary>
    Public AnnoSociale As String
    ''' <summary>
    ''' Overwritten by Leggi_File_Ini with the text after "SUBAGENTI=", which Visual Basic converts
    ''' implicitly to Integer.
    ''' </summary>
    Public gesSubAgenti As Integer = 0

    Public NomeComputer As String
    Public IndirizzoIP As String
    ''' <summary>
    ''' Gates Determina_ProgContatoreRemoto. When False, that function returns 0 without touching
    ''' the network.
    ''' </summary>
    Public ConnessioneRemotaAttiva As Boolean

    ''' <summary>
    ''' Each default path is the startup folder plus a subfolder with a trailing backslash.
    ''' Leggi_File_Ini can replace PercorsoReport and PercorsoBackup with the INI value taken
    ''' verbatim, so any trailing backslash then depends on the file.
    ''' </summary>
    Public PercorsoReport As String = Application.StartupPath & "\Report\"
    Public PercorsoImport As String = Application.StartupPath & "\Import\"
    Public PercorsoExport As String = Application.StartupPath & "\Export\"
    Public PercorsoLayout As String = Application.StartupPath & "\Layout\"
    Public PercorsoBackup As String = Application.StartupPath & "\Backup\"

    Public PercorsoPdf As String = Application.StartupPath & "\Pdf\"
    Public PercorsoTmp As String = Application.StartupPath & "\Temp\"

    Public RigaGriglia As New ArrayList
    Public CodiceKey As String = "KEY_PLACEHOLDER"

    ''' <summary>
    ''' With no explicit values, Amministratore is 0 and UtenteGenerico is 1. Trova_Scuola compares
    ''' the Integer strUtente.TipoUtente against these members.
    ''' </summary>
    Public Enum TipoUtente
        Amministratore
        UtenteGenerico
    End Enum

    Public Structure strLicenzatario
        Public IdAgenzia As Long
        Public Ragionesociale As String
        Public Piva As String
        Public Codice As Long
    End Structure

    Public Structure strUtente
        Public idUtente As Long
        Public NomeOperatore As String
        Public TipoUtente As Integer
    End Structure

    Public Structure strAgente
        Public idAgente As Long
        Public NomeAgente As String
        Public TipoAgente As Integer
    End Structure

    ''' <summary>
    ''' Module-wide current user, licensee and agent. Trova_Scuola reads Utente, and
    ''' Determina_ProgContatoreRemoto reads Agenzia.IdAgenzia.
    ''' </summary>
    Public Utente As strUtente
    Public Agenzia As strLicenzatario
    Public Agente As strAgente
    Public TipoProgramma As Integer = 0 'Generico

    ''' <summary>
    ''' Adds one column to frmGriglia's grid view per call. Passing nIndiceColonna = 0 first wipes
    ''' the existing columns, so callers start a layout with index 0 and then add the rest in
    ''' display order.
    ''' </summary>
    Public Sub AddColumnsGridRicerca(ByVal nIndiceColonna As Integer, ByVal strNomeColonna As String, _
                                     ByVal strFieldColonna As String, ByVal nLarghezzaColonna As Integer, _
                                     ByVal nTipoFormattazione As DevExpress.Utils.FormatType, ByVal strFormattazione As String, _
                                     ByVal nTipoOrdinamento As DevExpress.XtraGrid.ColumnSortMode, ByVal bColonnaVisibile As Boolean, _
                                     ByVal bColonnaSomma As Boolean, ByVal nDecimali As Integer)
        If nIndiceColonna = 0 Then frmGriglia.grdVista.Columns.Clear()
        frmGriglia.grdVista.Columns.AddVisible(strFieldColonna, strNomeColonna)
        ' The incoming index is only used as the "first column" flag above. From here on it is
        ' replaced by the position of the column just appended, which is always the last one.
        nIndiceColonna = frmGriglia.grdVista.Columns.Count - 1
        frmGriglia.grdVista.Columns(nIndiceColonna).Width = nLarghezzaColonna
        frmGriglia.grdVista.Columns(nIndiceColonna).Visible = bColonnaVisibile
        frmGriglia.grdVista.Columns(nIndiceColonna).SortMode = nTipoOrdinamento
        frmGriglia.grdVista.Columns(nIndiceColonna).DisplayFormat.FormatType = nTipoFormattazione
        ' Custom formats use strFormattazione as given. Numeric formats build a standard .NET
        ' numeric format from nDecimali (2 gives "n2", i.e. 1234.5 shows as 1,234.50). DateTime
        ' only centres the cell text and leaves the format string untouched.
        If nTipoFormattazione = DevExpress.Utils.FormatType.Custom Then
            frmGriglia.grdVista.Columns(nIndiceColonna).DisplayFormat.FormatString = strFormattazione
        ElseIf nTipoFormattazione = DevExpress.Utils.FormatType.Numeric Then
            frmGriglia.grdVista.Columns(nIndiceColonna).DisplayFormat.FormatString = "n" & nDecimali
        ElseIf nTipoFormattazione = DevExpress.Utils.FormatType.DateTime Then
            frmGriglia.grdVista.Columns(nIndiceColonna).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        End If
        ' The summary footer always uses strFormattazione, even when the column itself was
        ' formatted with "n" plus nDecimali. A summed numeric column therefore needs a suitable
        ' strFormattazione too.
        If bColonnaSomma Then
            frmGriglia.grdVista.Columns(nIndiceColonna).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            frmGriglia.grdVista.Columns(nIndiceColonna).SummaryItem.DisplayFormat = strFormattazione
        End If
    End Sub

    ''' <summary>
    ''' Same column-building sequence as AddColumnsGridRicerca, but it targets the GridView passed
    ''' in instead of the one on frmGriglia. This lets any list form reuse it.
    ''' </summary>
    Public Sub AddColumnsElenco(ByVal objgriglia As DevExpress.XtraGrid.Views.Grid.GridView, ByVal nIndiceColonna As Integer, ByVal strNomeColonna As String, _
                                     ByVal strFieldColonna As String, ByVal nLarghezzaColonna As Integer, _
                                     ByVal nTipoFormattazione As DevExpress.Utils.FormatType, ByVal strFormattazione As String, _
                                     ByVal nTipoOrdinamento As DevExpress.XtraGrid.ColumnSortMode, ByVal bColonnaVisibile As Boolean, _
                                     ByVal bColonnaSomma As Boolean, ByVal nDecimali As Integer)
        If nIndiceColonna = 0 Then objgriglia.Columns.Clear()
        objgriglia.Columns.AddVisible(strFieldColonna, strNomeColonna)
        nIndiceColonna = objgriglia.Columns.Count - 1
        objgriglia.Columns(nIndiceColonna).Width = nLarghezzaColonna
        objgriglia.Columns(nIndiceColonna).Visible = bColonnaVisibile
        objgriglia.Columns(nIndiceColonna).SortMode = nTipoOrdinamento
        objgriglia.Columns(nIndiceColonna).DisplayFormat.FormatType = nTipoFormattazione
        If nTipoFormattazione = DevExpress.Utils.FormatType.Custom Then
            objgriglia.Columns(nIndiceColonna).DisplayFormat.FormatString = strFormattazione
        ElseIf nTipoFormattazione = DevExpress.Utils.FormatType.Numeric Then
            objgriglia.Columns(nIndiceColonna).DisplayFormat.FormatString = "n" & nDecimali
        ElseIf nTipoFormattazione = DevExpress.Utils.FormatType.DateTime Then
            objgriglia.Columns(nIndiceColonna).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        End If
        If bColonnaSomma Then
            objgriglia.Columns(nIndiceColonna).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            objgriglia.Columns(nIndiceColonna).SummaryItem.DisplayFormat = strFormattazione
        End If
    End Sub

    ''' <summary>
    ''' Points at the server's Master catalog instead of a year database. MasterTestConnessione uses
    ''' it to check that the server and credentials work at all, independent of any year database
    ''' existing.
    ''' </summary>
    Public Function MasterConnectionString() As String
        Return "Data Source=" & Serverdb & ";" & _
                "Initial Catalog=Master;" & _
                "User ID=" & Userdb & ";" & _
                "Password=" & PasswordDB
    End Function

    ''' <summary>
    ''' Connects to the previous year's database. Subtraction binds tighter than &amp;, so
    ''' Val(AnnoSociale) - 1 is computed first: AnnoSociale "N" gives catalog Nomedb_(N-1). A
    ''' non-numeric AnnoSociale makes Val return 0, giving the suffix -1.
    ''' </summary>
    Public Function GetConnectionStringAP() As String
        Return "Data Source=" + Serverdb + ";" & _
               "Initial Catalog=" + Nomedb + "_" & Val(AnnoSociale) - 1 & ";" & _
               "User ID=" + Userdb + ";" & _
               "Password=" + PasswordDB
    End Function

    ''' <summary>
    ''' Current-year database: Nomedb, an underscore and AnnoSociale as text. Most data routines in
    ''' this module open their own connection from this string.
    ''' </summary>
    Public Function GetConnectionString() As String
        Return "Data Source=" + Serverdb + ";" & _
               "Initial Catalog=" + Nomedb + "_" & AnnoSociale.ToString & ";" & _
               "User ID=" + Userdb + ";" & _
               "Password=" + PasswordDB
    End Function

    ' The remote server (instance and port): the program's setting ServerOVH (appSettings in its .config).
    Public ServerOVH As String = If(System.Configuration.ConfigurationManager.AppSettings("ServerOVH"), "203.0.113.10\sql2008,14333")

    ''' <summary>
    ''' Remote connection on the server held in ServerOVH, with a fixed catalog and login. The
    ''' update checks and the remote counter read from it.
    ''' </summary>
    Public Function GetRemoteConnectionString() As String
        Return "Data Source=" & ServerOVH & ";Initial Catalog=dbServiziEditoriali;User ID=sa;Password=REMOTE_PASSWORD_PLACEHOLDER"
    End Function

    ''' <summary>
    ''' Remote database for another year. Unlike the local naming, the year is appended directly to
    ''' a fixed prefix with no underscore.
    ''' </summary>
    Public Function GetRemoteConnectionStringAP() As String
        Return "Data Source=" & ServerOVH & ";Initial Catalog=GaltadexServer" & AnnoSociale & ";User ID=sa;Password=REMOTE_PASSWORD_PLACEHOLDER"
    End Function

    ''' <summary>
    ''' Same server and login as the year databases, but a fixed catalog not tied to AnnoSociale.
    ''' Determina_ProgContatoreDownload reads from it.
    ''' </summary>
    Public Function GetConnectionStringLicenzaSql() As String
        Return "Data Source=" + Serverdb + ";" & _
               "Initial Catalog=dbObtaFenLicenza;" & _
               "User ID=" + Userdb + ";" & _
               "Password=" + PasswordDB
    End Function

    ''' <summary>
    ''' Jet 4.0 OLE DB string for the Access file path in NomeArchivio, with a fixed database
    ''' password. The tableExistsAccess and tbExistsAccess helpers expect connections of this kind.
    ''' </summary>
    Public Function GetConnectionStringMdb(ByVal NomeArchivio As String) As String
        Return "Provider= Microsoft.Jet.OLEDB.4.0;Data Source=" & NomeArchivio & ";User ID=; Jet OLEDB:Database Password =MDB_PASSWORD_PLACEHOLDER"
    End Function

    ''' <summary>
    ''' Runs a statement with no result on a connection the caller has already opened and will
    ''' close. CommandTimeout 0 lets the command run with no time limit.
    ''' </summary>
    Public Sub EseguiComandoSql(ByVal cnn As SqlConnection, ByVal strQry As String)
        Dim myCmd As New SqlCommand
        Try
            myCmd.CommandType = CommandType.Text
            myCmd.CommandTimeout = 0
            myCmd.Connection = cnn
            myCmd.CommandText = strQry
            myCmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row, implicitly converted to Long. If the query fails
    ''' or its value cannot become a Long (for example DBNull), a message box appears and 0 is
    ''' returned.
    ''' </summary>
    Public Function EseguiScalarSql(ByVal cnn As SqlConnection, ByVal strQry As String)
        Dim myCmd As New SqlCommand
        Dim nTotRecord As Long = 0
        Try
            myCmd.CommandType = CommandType.Text
            myCmd.CommandTimeout = 0
            myCmd.Connection = cnn
            myCmd.CommandText = strQry
            nTotRecord = myCmd.ExecuteScalar
        Catch ex As Exception
            MsgBox("Errore:" & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
        End Try
        Return nTotRecord
    End Function

    ''' <summary>
    ''' Opens and closes a connection to the current-year database to prove it is reachable. Only
    ''' SqlException is turned into False; any other exception reaches the caller. Using disposes
    ''' the connection on every path.
    ''' </summary>
    Public Function TestConnessione() As Boolean
        Dim StrConnessione As String
        StrConnessione = GetConnectionString()

        Using sqlCon As New SqlConnection()
            sqlCon.ConnectionString = StrConnessione
            Try
                ' Try opening the Connection.
                sqlCon.Open()
                ' You reached here - that's means you have successfully opened it.
                sqlCon.Close()
                Return True
            Catch sqlEx As SqlException
                ' Connection failed for some reasons.
                Return False
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Same probe as TestConnessione but against Master. On failure it also tells the user the SQL
    ''' server could not be reached, with the server's message.
    ''' </summary>
    Public Function MasterTestConnessione() As Boolean
        Dim StrConnessione As String
        StrConnessione = MasterConnectionString()
        Using sqlCon As New SqlConnection()
            sqlCon.ConnectionString = StrConnessione
            Try
                ' Try opening the Connection.
                sqlCon.Open()
                ' You reached here - that's means you have successfully opened it.
                sqlCon.Close()
                Return True
            Catch sqlEx As SqlException
                ' Connection failed for some reasons.
                MsgBox("Attenzione! Server Sql Inesistente" & vbCrLf & sqlEx.Message, MsgBoxStyle.Information, "Messaggio...")
                Return False
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Probes the remote database built by GetRemoteConnectionString, silently returning False on a
    ''' SqlException.
    ''' </summary>
    Public Function MasterTestConnessioneRemota() As Boolean
        Dim StrConnessione As String
        StrConnessione = GetRemoteConnectionString()
        Using sqlCon As New SqlConnection()
            sqlCon.ConnectionString = StrConnessione
            Try
                ' Try opening the Connection.
                sqlCon.Open()
                ' You reached here - that's means you have successfully opened it.
                sqlCon.Close()
                Return True
            Catch sqlEx As SqlException
                ' Connection failed for some reasons.
                Return False
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns False only when ObtaFen.Ini is missing. Once the file exists the result is True even
    ''' if reading it fails, in which case a message box shows the error. Matching keys are
    ''' case-insensitive.
    ''' </summary>
    Public Function Leggi_File_Ini() As Boolean
        If System.IO.File.Exists(Application.StartupPath & "\ObtaFen.Ini") = False Then
            Leggi_File_Ini = False
            Exit Function
        Else
            Leggi_File_Ini = True
        End If

        Try
            Using reader As StreamReader = New StreamReader(Application.StartupPath & "\ObtaFen.Ini")
                Dim riga As String
                Do
                    riga = reader.ReadLine
                    ' InStr finds the key anywhere in the line, but Mid then takes the value from
                    ' a fixed position equal to the key length plus one. Keys must therefore start
                    ' the line: "Server=HOST" yields "HOST".
                    If InStr(UCase(riga), "SERVER=") <> 0 Then
                        Serverdb = Mid(riga, 8)
                    End If
                    If InStr(UCase(riga), "USER=") <> 0 Then
                        Userdb = Mid(riga, 6)
                    End If
                    If InStr(UCase(riga), "REPORT=") <> 0 Then
                        PercorsoReport = Mid(riga, 8)
                    End If
                    If InStr(UCase(riga), "BACKUP=") <> 0 Then
                        PercorsoBackup = Mid(riga, 8)
                    End If
                    If InStr(UCase(riga), "SUBAGENTI=") <> 0 Then
                        ' Position 11 skips the ten characters of "SUBAGENTI=". "SubAgenti=1" sets
                        ' gesSubAgenti to 1, and a non-numeric value makes the implicit conversion
                        ' throw, which the Catch below reports.
                        gesSubAgenti = Mid(riga, 11)
                    End If

                Loop Until riga Is Nothing
                reader.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Messaggio...")
        End Try
    End Function

    ''' <summary>
    ''' Returns the version number stored in Librerie.Ini, or 0 if the file has no VERSIONE= line.
    ''' Ctrl_Aggiornamenti_Librerie compares this value with the version on the remote server.
    ''' </summary>
    Public Function Leggi_File_Librerie() As Long
        If System.IO.File.Exists(Application.StartupPath & "\Librerie.Ini") = False Then
            Crea_File_Librerie()
            ' A missing file is created with Versione=1305, and that same value is returned. Both
            ' paths therefore agree, and the next call will read 1305 from disk.
            Leggi_File_Librerie = 1305
            Exit Function
        Else
            Leggi_File_Librerie = 0
        End If

        Try
            Using reader As StreamReader = New StreamReader(Application.StartupPath & "\Librerie.Ini")
                Dim riga As String
                Do
                    riga = reader.ReadLine
                    If InStr(UCase(riga), "VERSIONE=") <> 0 Then
                        ' Mid from position 10 skips "VERSIONE=" and the text is converted to
                        ' Long. If several lines match, the last one wins.
                        Leggi_File_Librerie = Mid(riga, 10)
                    End If
                Loop Until riga Is Nothing
                reader.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Messaggio...")
        End Try

    End Function

    ''' <summary>
    ''' Writes a one-line Librerie.Ini holding the default version that Leggi_File_Librerie returns
    ''' on first run.
    ''' </summary>
    Private Sub Crea_File_Librerie()
        Try
            Using writer As StreamWriter = New StreamWriter(Application.StartupPath & "\Librerie.Ini")
                writer.WriteLine("Versione=1305")
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Messaggio...")
        End Try
    End Sub

    ''' <summary>
    ''' Turns the text into ASCII bytes and returns them as Base64. "ab" becomes "YWI=". Characters
    ''' outside ASCII are replaced by '?' before encoding, so they do not survive Decripta.
    ''' </summary>
    Public Function Cripta(ByVal StringaOriginale As String)
        Return System.Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(StringaOriginale))
    End Function

    ''' <summary>
    ''' Exact inverse of Cripta for ASCII text. Input that is not valid Base64 raises
    ''' FormatException to the caller.
    ''' </summary>
    Public Function Decripta(ByVal StringaCriptata As String)
        Return System.Text.Encoding.ASCII.GetString(System.Convert.FromBase64String(StringaCriptata))
    End Function

    ''' <summary>
    ''' Launches the file or program at path through the shell and waits until it is ready for
    ''' input. A Win32Exception (for example a missing file) is reported to the user. The bare Catch
    ''' absorbs everything else, including the exception WaitForInputIdle raises for processes
    ''' without a window.
    ''' </summary>
    Public Sub StartProcess(ByVal path As String)
        Dim Process As New Process
        Try
            Process.StartInfo.FileName = path
            Process.Start()
            Process.WaitForInputIdle()
        Catch ex As System.ComponentModel.Win32Exception
            MsgBox("Errore:" & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first element of arr as a Long, or 0 when arr is Nothing. An empty array makes
    ''' First throw.
    ''' </summary>
    Public Function RilevaIndiceToGrid(ByVal arr() As Integer) As Long
        If arr Is Nothing Then Return 0
        Dim first As Integer = arr.First
        Return arr.GetValue(0).ToString()
    End Function

    ''' <summary>
    ''' Joins the values with ", " and ends with a period. {3, 7} gives "3, 7.", an empty array
    ''' gives ".", and Nothing gives "Vuoto...".
    ''' </summary>
    Public Function ArrayToString(ByVal arr() As Integer) As String
        Dim strArray As String = ""
        If arr Is Nothing Then
            strArray = "Vuoto..."
        Else
            For Each item As Integer In arr
                If strArray = "" Then
                    strArray &= "" & item.ToString
                Else
                    strArray &= ", " & item.ToString
                End If
            Next
            strArray &= "."
        End If
        Return strArray
    End Function

    ''' <summary>
    ''' Recreates NomeView in the current-year database with sSql as its body and reports the view's
    ''' row count in TotRighi. On any error TotRighi keeps the caller's value and a message is
    ''' shown. Finally disposes the connection on every path.
    ''' </summary>
    Public Sub CreateView(ByVal sSql As String, ByVal NomeView As String, ByRef TotRighi As Long)
        Dim cn As New SqlConnection(GetConnectionString)
        Dim cm As New SqlCommand
        Dim strSql As String
        Try
            cn.Open()
            ' The existing view must be dropped first because CREATE VIEW fails when the name is
            ' taken. This first command runs with the default timeout; the slower create and count
            ' steps get 180 seconds.
            cm.CommandText = "IF  EXISTS (SELECT * FROM sys.views WHERE object_id = OBJECT_ID(N'[dbo].[" & NomeView & "]'))" & _
                             " DROP VIEW [dbo].[" & NomeView & "] "
            cm.Connection = cn
            cm.ExecuteNonQuery()
            ' CREATE VIEW must be the only statement in its batch, which is why it runs as its own
            ' command after the drop.
            strSql = " CREATE VIEW [dbo].[" & NomeView & "]  AS " & sSql
            cm.CommandText = strSql
            cm.CommandTimeout = 180
            cm.Connection = cn
            cm.ExecuteNonQuery()
            ' Counting through the new view also checks that sSql actually executes, not just that
            ' it was accepted as a definition.
            cm.CommandText = "Select Count(*) From [" & NomeView & "]"
            cm.Connection = cn
            cm.CommandTimeout = 180
            TotRighi = cm.ExecuteScalar
        Catch ex As Exception
            MsgBox("Si è verificato un errore in fase di creazione della vista: " & ex.Message, MsgBoxStyle.Critical, "Attenzione")
        Finally
            cn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Materialises the SELECT in sSql as the table NomeTabella and returns its row count in
    ''' TotRighi. The table is dropped first if it exists as a user table (type U). Errors leave
    ''' TotRighi unchanged and show a message.
    ''' </summary>
    Public Sub CreateInto(ByVal sSql As String, ByVal NomeTabella As String, ByRef TotRighi As Long)
        Dim cn As New SqlConnection(GetConnectionString)
        Dim cm As New SqlCommand
        Dim strSql As String
        Try
            cn.Open()
            cm.CommandText = "IF  EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[dbo].[" & NomeTabella & "]') AND type in (N'U'))" & _
                             " DROP TABLE [dbo].[" & NomeTabella & "] "
            cm.Connection = cn
            cm.ExecuteNonQuery()
            ' Turns the SELECT into SELECT ... INTO by replacing only the first whole-word FROM,
            ' ignoring case. "Select a From T Where x" becomes "Select a  Into Tmp From  T Where
            ' x". The first standalone FROM in sSql must therefore be the outer query's.
            strSql = New System.Text.RegularExpressions.Regex("\bFROM\b", System.Text.RegularExpressions.RegexOptions.IgnoreCase).Replace(sSql, " Into " & NomeTabella & " From ", 1)
            cm.CommandText = strSql
            cm.CommandTimeout = 180
            cm.Connection = cn
            cm.ExecuteNonQuery()
            cm.CommandText = "Select Count(*) From [" & NomeTabella & "]"
            cm.Connection = cn
            cm.CommandTimeout = 180
            TotRighi = cm.ExecuteScalar
        Catch ex As Exception
            MsgBox("Si è verificato un errore in fase di creazione della tabella temporanea: " & ex.Message, MsgBoxStyle.Critical, "Attenzione")
        Finally
            cn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a WHERE fragment over Scuole from the AgenzieProvince flags. For each agency and
    ''' province the query counts how many rows have each school flag set, and any count above zero
    ''' switches that school type on. Each province's condition is followed by " or ", and the tail
    ''' is trimmed at the end. No rows returns "".
    ''' </summary>
    Public Function Imposta_Scuole()
        Dim cnSql As New SqlConnection(GetConnectionString)
        Dim cmdSql As New SqlCommand
        Dim rdrSql As SqlDataReader
        Dim strSql As String = ""
        Dim Ee As Boolean
        Dim MM As Boolean
        Dim SU As Boolean
        Dim CodiceProvincia As Long = 0
        Dim strRitorno As String = ""
        ' Grouping by agency and province means a province shared by two agencies produces one
        ' row, and one clause, per agency.
        strSql = "SELECT DISTINCT AgenzieProvince.IdAgenzia, AgenzieProvince.IdProvincia, "
        strSql = strSql & " sum(case when AgenzieProvince.ScuoleSU=1 then 1 else 0 end) AS SU, "
        strSql = strSql & " sum(case when AgenzieProvince.ScuoleMM=1 then 1 else 0 end) AS MM, "
        strSql = strSql & " sum(case when AgenzieProvince.ScuoleEE=1 then 1 else 0 end) AS EE"
        strSql = strSql & " From AgenzieProvince"
        strSql = strSql & " GROUP BY idagenzia, idprovincia;"
        cmdSql.CommandType = CommandType.Text
        cmdSql.CommandText = strSql
        cmdSql.Connection = cnSql
        cnSql.Open()
        rdrSql = cmdSql.ExecuteReader
        While rdrSql.Read
            CodiceProvincia = rdrSql.Item("idProvincia")
            If rdrSql.Item("EE") > 0 Then Ee = True Else Ee = False
            If rdrSql.Item("MM") > 0 Then MM = True Else MM = False
            If rdrSql.Item("SU") > 0 Then SU = True Else SU = False
            ' All three types selected needs no type filter, just the province. The mixed cases
            ' list the codes to keep, or to exclude when SU is included. Province 5 with only EE
            ' and MM gives "(Scuole.IdProvincia=5 And TipoIstituto in ('EE','1E','MM','1M'))".
            If Ee = True And MM = True And SU = True Then  'Scegliamo tutto
                strRitorno = strRitorno & " Scuole.IdProvincia=" & CodiceProvincia
            End If
            If Ee = True And MM = True And SU = False Then
                strRitorno = strRitorno & " (Scuole.IdProvincia=" & CodiceProvincia
                strRitorno = strRitorno & " And TipoIstituto in ('EE','1E','MM','1M'))"
            End If
            If Ee = True And MM = False And SU = True Then
                strRitorno = strRitorno & " (Scuole.IdProvincia=" & CodiceProvincia
                strRitorno = strRitorno & " And TipoIstituto Not in ('MM','1M'))"
            End If
            If Ee = True And MM = False And SU = False Then
                strRitorno = strRitorno & " (Scuole.IdProvincia=" & CodiceProvincia
                strRitorno = strRitorno & " And TipoIstituto in ('EE','1E'))"
            End If
            If Ee = False And MM = True And SU = True Then
                strRitorno = strRitorno & " (Scuole.IdProvincia=" & CodiceProvincia
                strRitorno = strRitorno & " And TipoIstituto Not in ('EE','1E'))"
            End If
            If Ee = False And MM = True And SU = False Then
                strRitorno = strRitorno & " (Scuole.IdProvincia=" & CodiceProvincia
                strRitorno = strRitorno & " And TipoIstituto in ('MM','1M'))"
            End If
            If Ee = False And MM = False And SU = True Then
                strRitorno = strRitorno & " (Scuole.IdProvincia=" & CodiceProvincia
                strRitorno = strRitorno & " And TipoIstituto Not in ('EE','1E','MM','1M'))"
            End If
            ' The separator is appended after every row, including the last. The Mid call below
            ' then cuts the last three characters.
            strRitorno = strRitorno & " or "
        End While
        rdrSql.Close()
        cnSql.Close()
        ' Mid keeps everything but the final "or ", so the fragment ends in a single space. One
        ' row for province 5 with all types set returns " Scuole.IdProvincia=5 ".
        If Trim(strRitorno) <> "" Then
            Return Mid(strRitorno, 1, Len(strRitorno) - 3)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Fills a DataSet table from sQuery and binds the combo to it. SqlDataAdapter.Fill opens and
    ''' closes the connection itself. DisplayField and ValueField must be column names returned by
    ''' sQuery.
    ''' </summary>
    Public Sub LoadCombo(ByVal nomeCombo As ComboBox, ByVal NomeTabella As String, ByVal sQuery As String, _
                                 ByVal DisplayField As String, ByVal ValueField As String)

        Dim da As New SqlDataAdapter(sQuery, GetConnectionString)
        Dim ds As New DataSet()

        da.Fill(ds, NomeTabella)
        With nomeCombo
            .DataSource = ds.Tables(NomeTabella)
            .DisplayMember = DisplayField
            .ValueMember = ValueField
        End With
    End Sub

    ''' <summary>
    ''' Same binding as LoadCombo for a ListBox. After binding it sets SelectedValue to 0, so an
    ''' item whose ValueField is 0 becomes selected.
    ''' </summary>
    Public Sub LoadList(ByVal nomeLista As ListBox, ByVal NomeTabella As String, ByVal sQuery As String, _
                                 ByVal DisplayField As String, ByVal ValueField As String)

        Dim da As New SqlDataAdapter(sQuery, GetConnectionString)
        Dim ds As New DataSet()

        ds.Clear()
        da.Fill(ds, NomeTabella)
        With nomeLista
            .DataSource = ds.Tables(NomeTabella)
            .DisplayMember = DisplayField
            .ValueMember = ValueField
            .SelectedValue = 0
        End With
    End Sub

    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a SQL string literal: O'Neil becomes
    ''' O''Neil.
    ''' </summary>
    Public Function Apici(ByVal Testo As String)
        Return Replace(Testo, "'", "''")
    End Function

    ''' <summary>
    ''' Nothing or whitespace-only text gives "". Other text is returned untrimmed with quotes
    ''' doubled by Apici, ready to be placed between quotes in a SQL statement.
    ''' </summary>
    Public Function ScriviTesto(ByVal strTesto As String) As String
        If strTesto Is DBNull.Value Then
            Return ""
        End If
        If strTesto Is Nothing Then
            Return ""
        End If
        If strTesto.ToString.Trim = "" Then
            Return ""
        End If
        Return Apici(strTesto)
    End Function

    ''' <summary>
    ''' Blank text gives 0. Anything else is implicitly converted to Long, so "12" gives 12 and
    ''' non-numeric text throws. The ToString call requires strTesto to be non-Nothing.
    ''' </summary>
    Public Function ScriviNumero(ByVal strTesto As String) As Long
        If strTesto Is DBNull.Value OrElse strTesto.ToString.Trim = "" Then
            Return 0
        End If
        Return strTesto
    End Function

    ''' <summary>
    ''' Blank text gives the number 0. Otherwise the result is still text with decimal commas turned
    ''' into points ("1234,56" becomes "1234.56"), so it can be written into SQL unchanged.
    ''' </summary>
    Public Function ScriviDecimale(ByVal strTesto As String)
        If strTesto Is DBNull.Value OrElse strTesto.ToString.Trim = "" Then
            Return 0
        End If
        Return Replace(strTesto, ",", ".")
    End Function

    ''' <summary>
    ''' Asks the Access system table whether an object named strTableName exists among the types
    ''' listed. The name goes in as a positional OLE DB parameter, and objConn must already be open.
    ''' </summary>
    Public Function tableExistsAccess(ByVal objConn As OleDb.OleDbConnection, ByVal strTableName As String) As Boolean
        Try
            ' OLE DB uses "?" placeholders matched by position, so the parameter name given to
            ' AddWithValue is irrelevant.
            Dim strSQL As String = "SELECT Count(*) FROM MSysObjects WHERE Type IN (1, 4, 5, 6) AND Name=?"
            tableExistsAccess = False
            Dim objCommand As New OleDbCommand(strSQL, objConn)
            objCommand.Parameters.AddWithValue("?", If(strTableName, ""))
            Using objCommand
                Try
                    Dim TotRec As Long
                    TotRec = objCommand.ExecuteScalar
                    If TotRec > 0 Then
                        tableExistsAccess = True
                    Else
                        tableExistsAccess = False
                    End If
                Catch ex As Exception
                    tableExistsAccess = False
                    MsgBox(ex.Message)
                End Try
            End Using
            Return tableExistsAccess
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks existence through the provider's schema information instead of the system table,
    ''' restricted to plain tables. It returns False if the schema read fails, after showing the
    ''' error.
    ''' </summary>
    Public Function tbExistsAccess(ByVal objConn As OleDb.OleDbConnection, ByVal strTableName As String) As Boolean
        tbExistsAccess = False
        Try
            ' The restriction array filters on the fourth schema column (table type). Only "TABLE"
            ' entries are returned, so views and system tables never match.
            Dim tbTables As DataTable = objConn.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            For i As Integer = 0 To tbTables.Rows.Count - 1
                If tbTables.Rows(i)("TABLE_NAME").ToString = strTableName Then
                    tbExistsAccess = True
                    Exit For
                End If
            Next
            tbTables.Clear()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Turns a digit string into a letter-and-digit code that SetKey reverses. The input is
    ''' trimmed, an odd last character is set aside and appended unchanged, and each pair of digits
    ''' is read as a number and written in hex.
    ''' </summary>
    Public Function KeySet(ByVal Valore As String) As String
        Dim Risultato As String = ""
        Dim Parte As String
        Dim Residuo As String = ""
        Dim Indice As Integer

        Valore = Trim(Valore)
        If (Len(Valore) Mod 2) <> 0 Then
            Residuo = Right$(Valore, 1)
            Valore = Left$(Valore, Len(Valore) - 1)
        End If
        For Indice = 1 To Len(Valore) Step 2
            ' Val reads the two characters as a decimal number, and Hex$ writes it in hex. "20"
            ' gives "14" and "12" gives "C".
            Parte = Hex$(Val(Mid(Valore, Indice, 2)))
            ' A single hex letter is doubled to keep every pair two characters long: "12" gives
            ' "C", which becomes "CC".
            If InStr("ABCDEF", Parte) <> 0 Then
                Parte = Parte & Parte
            Else
                ' A single hex digit is padded with a letter from G upward (&H47 plus the digit),
                ' which cannot be a hex digit. "05" gives "5L" and "00" gives "0G". Two-digit
                ' results such as "14" pass through unchanged.
                If Len(Parte) = 1 Then Parte = Parte & Chr(&H47 + Parte)
            End If
            Risultato = Risultato & Parte
        Next Indice
        KeySet = Risultato & Residuo
    End Function

    ''' <summary>
    ''' Reverses KeySet. Each two-character group is turned back into a decimal pair, and an odd
    ''' trailing character is appended unchanged.
    ''' </summary>
    Public Function SetKey(ByVal Valore As String) As String
        Dim Risultato As String = ""
        Dim Residuo As String = ""
        Dim ValoreCarattere As String
        Dim Indice As Integer

        Valore = Trim(Valore)
        If (Len(Valore) Mod 2) <> 0 Then
            Residuo = Right(Valore, 1)
            Valore = Left(Valore, Len(Valore) - 1)
        End If

        For Indice = 1 To Len(Valore) Step 2
            ValoreCarattere = Mid(Valore, Indice, 2)
            ' A doubled letter means a single hex letter: "CC" yields Val("&hC") = 12, which is
            ' appended as "12".
            If InStr("AA BB CC DD EE FF", ValoreCarattere) <> 0 Then
                Risultato = Risultato & Val("&h" + Left(ValoreCarattere, 1))
            Else
                ' A second character beyond F marks the padded form, so only the first digit is
                ' kept and zero-filled: "5L" gives "05".
                If Asc(Right(ValoreCarattere, 1)) > Asc("F") Then
                    Risultato = Risultato & Right("0" & Left(ValoreCarattere, 1), 2)
                Else
                    ' Any other group is a real two-digit hex value, converted back and
                    ' zero-filled to two digits: "14" gives "20".
                    Risultato = Risultato & Right("0" & Val("&h" + ValoreCarattere), 2)
                End If
            End If
        Next Indice
        SetKey = Risultato & Residuo
    End Function

    ''' <summary>
    ''' Prepares the status bar on frmInizio for Massimo steps. The bar starts at 1 and advances 1
    ''' per step, so 50 items start at 1 of 50. With zero or a negative count the bar is set to 0 of
    ''' 1 and the step is left unchanged.
    ''' </summary>
    Public Sub ImpostaprgBar(ByVal Massimo As Integer)
        If Massimo > 0 Then
            frmInizio.stsProgressBar.Minimum = 0
            frmInizio.stsProgressBar.Maximum = Massimo
            frmInizio.stsProgressBar.Value = 1
            frmInizio.stsProgressBar.Step = 1
        Else
            frmInizio.stsProgressBar.Minimum = 0
            frmInizio.stsProgressBar.Maximum = 1
            frmInizio.stsProgressBar.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Looks up a school by its code and returns whether it was found, writing its name into
    ''' DescrizioneScuola. When nothing matches, DescrizioneScuola keeps the caller's value.
    ''' </summary>
    Public Function Trova_Scuola(ByVal CodMec As String, ByRef DescrizioneScuola As String)
        Dim cnSql As New SqlConnection(GetConnectionString)
        Dim cmdSql As New SqlCommand
        Dim rdrSql As SqlDataReader
        Dim strSql As String = ""
        Dim ScuolaTrovata As Boolean

        strSql = "SELECT CodScuola,isnull(NomeScuola,'') as NomeScuola From Scuole Where CodScuola=@CodMec"
        ' A generic user only sees schools listed in ZonaAgenti for their own idUtente as
        ' IdSubAgente. Administrators have no such filter.
        If Utente.TipoUtente = TipoUtente.UtenteGenerico Then
            strSql = strSql & " And @CodMec In (Select Distinct CodMeccanografico From ZonaAgenti Where IdSubAgente=" & Utente.idUtente & ")"
        End If
        cmdSql.CommandType = CommandType.Text
        cmdSql.CommandText = strSql
        cmdSql.Parameters.AddWithValue("@CodMec", If(CodMec, ""))
        cmdSql.Connection = cnSql
        cnSql.Open()
        rdrSql = cmdSql.ExecuteReader
        ScuolaTrovata = False
        ' If the code matched more than one row, the last name read is the one returned.
        While rdrSql.Read
            ScuolaTrovata = True
            DescrizioneScuola = rdrSql.Item("NomeScuola")
        End While
        rdrSql.Close()
        cnSql.Close()
        Return ScuolaTrovata
    End Function

    ''' <summary>
    ''' Returns True only when the remote program version is greater than this build's
    ''' ProductVersion and the user answers Yes. Any failure, such as an unreachable server or a
    ''' value that cannot become a Long, leaves the result False.
    ''' </summary>
    Public Function Ctrl_Aggiornamenti_Procedura()
        Dim cnSql As New SqlConnection(GetRemoteConnectionString)
        Dim cmdSql As New SqlCommand
        Dim VersioneOnline As String = ""
        Dim VersioneAttuale As String
        Dim strSql As String
        Dim AggiornaProcedura As Boolean

        VersioneAttuale = Application.ProductVersion
        strSql = ""
        AggiornaProcedura = False
        strSql = "Select VersioneGaltadexSql From TabVersionePrg"
        Try
            cnSql.Open()
            cmdSql.Connection = cnSql
            cmdSql.CommandType = CommandType.Text
            cmdSql.CommandText = strSql
            VersioneOnline = cmdSql.ExecuteScalar
            cnSql.Close()
            ' Both sides go through CLng, so the comparison is numeric and both values must
            ' convert to whole numbers.
            If CLng(VersioneOnline) > CLng(VersioneAttuale) Then
                If MsgBox("E' presente un aggiornamento della procedura.Vuoi aggiornare il programma?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Messaggio...") = MsgBoxResult.No Then
                    AggiornaProcedura = False
                Else
                    AggiornaProcedura = True
                End If
            End If
        Catch ex As Exception
        End Try
        Return AggiornaProcedura
    End Function

    ''' <summary>
    ''' Same flow as Ctrl_Aggiornamenti_Procedura, but it checks the print libraries version against
    ''' the local Librerie.Ini. It asks whether to download, and every error leaves the result
    ''' False.
    ''' </summary>
    Public Function Ctrl_Aggiornamenti_Librerie()
        Dim cnSql As New SqlConnection(GetRemoteConnectionString)
        Dim cmdSql As New SqlCommand
        Dim VersioneOnline As String = ""
        Dim strSql As String
        Dim AggiornaProcedura As Boolean

        strSql = ""
        AggiornaProcedura = False
        strSql = "Select VersioneGaltadexLibrerie From TabVersionePrg"
        Try
            cnSql.Open()
            cmdSql.Connection = cnSql
            cmdSql.CommandType = CommandType.Text
            cmdSql.CommandText = strSql
            VersioneOnline = cmdSql.ExecuteScalar
            cnSql.Close()
            ' Leggi_File_Librerie creates Librerie.Ini with 1305 when it is missing, so on a fresh
            ' install the remote value is compared against 1305.
            If CLng(VersioneOnline) > Leggi_File_Librerie() Then
                If MsgBox("E necessario aggiornare Framework Stampe.Procedo con il download?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Messaggio...") = MsgBoxResult.No Then
                    AggiornaProcedura = False
                Else
                    AggiornaProcedura = True
                End If
            End If
        Catch ex As Exception

        End Try
        Return AggiornaProcedura
    End Function

    ''' <summary>
    ''' Reads the ContImport counter for the current AnnoSociale from the licensing database. Any
    ''' error closes the reader and connection and returns 0.
    ''' </summary>
    Public Function Determina_ProgContatoreDownload() As Long
        Dim cmdSql As New SqlCommand
        Dim cnSql As New SqlConnection(GetConnectionStringLicenzaSql)
        Dim rdr As SqlDataReader = Nothing
        Dim ProgContatore As Long = 0

        Try
            cnSql.Open()
            cmdSql.CommandText = "Select * From AgenziaLicenzataria where AnnoSociale=@AnnoSociale"
            cmdSql.Parameters.AddWithValue("@AnnoSociale", If(AnnoSociale, ""))
            cmdSql.CommandType = CommandType.Text
            cmdSql.Connection = cnSql
            rdr = cmdSql.ExecuteReader
            ' If several rows share the year, the last one read wins. A DBNull counter counts as
            ' 0.
            While rdr.Read
                If IsDBNull(rdr.Item("ContImport")) = False Then ProgContatore = rdr.Item("ContImport") Else ProgContatore = 0
            End While
            rdr.Close()
            cnSql.Close()
            Return ProgContatore
        Catch ex As Exception
            If rdr IsNot Nothing AndAlso rdr.IsClosed = False Then rdr.Close()
            cnSql.Close()
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Reads the ContEsport counter for the current agency from the remote server, or returns 0
    ''' when ConnessioneRemotaAttiva is False or anything fails. The Finally block disposes the
    ''' connection whichever way the code exits.
    ''' </summary>
    Public Function Determina_ProgContatoreRemoto() As Long
        Dim StrConnessione As String = ""
        Dim cmdSql As SqlCommand
        Dim cnSql As SqlConnection
        Dim ProgContatoreRemoto As Long

        Try
            If (ConnessioneRemotaAttiva = True) Then
                ' A year equal to or after the current calendar year uses the main remote
                ' database. Earlier years go to the year-named database from
                ' GetRemoteConnectionStringAP.
                If CDbl(AnnoSociale) >= Date.Now.Year Then
                    StrConnessione = GetRemoteConnectionString()
                Else
                    StrConnessione = GetRemoteConnectionStringAP()
                End If
                cnSql = New SqlConnection(StrConnessione)
                cmdSql = New SqlCommand
                cmdSql.CommandText = "Select ContEsport From AgenzieAlnerel Where IdAgenziaAlnerel=" & Agenzia.IdAgenzia
                cmdSql.CommandType = CommandType.Text
                cmdSql.Connection = cnSql
                cnSql.Open()
                ' ExecuteScalar converts implicitly to Long. No matching agency or a NULL value
                ' raises an exception, and the Catch turns it into 0.
                ProgContatoreRemoto = cmdSql.ExecuteScalar
            Else
                ProgContatoreRemoto = 0
            End If
        Catch ex As Exception
            ProgContatoreRemoto = 0
        Finally
            If cnSql IsNot Nothing Then cnSql.Dispose()
        End Try
        Return ProgContatoreRemoto
    End Function

    ''' <summary>
    ''' Only builds the text of a T-SQL batch that registers nomeDb as a linked SQL Server, sets its
    ''' options and maps its logins. The caller must run the text on a connection whose login may
    ''' execute these master procedures.
    ''' </summary>
    Public Function CreaDb_Link_Server(ByVal nomeDb As String) As String
        Dim strQuery As String

        strQuery = "EXEC master.dbo.sp_addlinkedserver @server ='" & nomeDb & "', @srvproduct=N'SQL Server';"
        strQuery = strQuery & "EXEC master.dbo.sp_addlinkedsrvlogin @rmtsrvname='" & nomeDb & "',@useself=N'True',@locallogin=NULL,@rmtuser=NULL,@rmtpassword=NULL;"
        strQuery = strQuery & "EXEC master.dbo.sp_serveroption @server='" & nomeDb & "', @optname=N'collation compatible', @optvalue=N'false';"
        strQuery = strQuery & "EXEC master.dbo.sp_serveroption @server='" & nomeDb & "', @optname=N'data access', @optvalue=N'true';"
        strQuery = strQuery & "EXEC master.dbo.sp_serveroption @server='" & nomeDb & "', @optname=N'dist', @optvalue=N'false';"
        strQuery = strQuery & "EXEC master.dbo.sp_serveroption @server='" & nomeDb & "', @optname=N'pub', @optvalue=N'false';"
        strQuery = strQuery & "EXEC master.dbo.sp_serveroption @server='" & nomeDb & "', @optname=N'rpc', @optvalue=N'true';"
        strQuery = strQuery & "EXEC master.dbo.sp_serveroption @server='" & nomeDb & "', @optname=N'rpc out', @optvalue=N'true';"
        strQuery = strQuery & "EXEC master.dbo.sp_serveroption @server='" & nomeDb & "', @optname=N'sub', @optvalue=N'false';"
        strQuery = strQuery & "EXEC master.dbo.sp_serveroption @server='" & nomeDb & "', @optname=N'connect timeout', @optvalue=N'0';"
        strQuery = strQuery & "EXEC master.dbo.sp_serveroption @server='" & nomeDb & "', @optname=N'collation name', @optvalue=null;"
        strQuery = strQuery & "EXEC master.dbo.sp_serveroption @server='" & nomeDb & "', @optname=N'lazy schema validation', @optvalue=N'false';"
        strQuery = strQuery & "EXEC master.dbo.sp_serveroption @server='" & nomeDb & "', @optname=N'query timeout', @optvalue=N'0';"
        strQuery = strQuery & "EXEC master.dbo.sp_serveroption @server='" & nomeDb & "', @optname=N'use remote collation', @optvalue=N'true';"
        strQuery = strQuery & "EXEC master.dbo.sp_serveroption @server='" & nomeDb & "', @optname=N'remote proc transaction promotion', @optvalue=N'true';"
        ' Maps the local sa login to the remote sa account with fixed credentials, so sessions
        ' logged in as sa reach the linked server under that remote identity.
        strQuery = strQuery & "EXEC master.dbo.sp_addlinkedsrvlogin @rmtsrvname = '" & nomeDb & "', @locallogin = N'sa', @useself = N'False', @rmtuser = N'sa', @rmtpassword = N'REMOTE_PASSWORD_PLACEHOLDER';"
        ' Redefines the mapping for all other local logins, this time without using their own
        ' credentials. This replaces the useself True mapping added near the start of the batch.
        strQuery = strQuery & "EXEC master.dbo.sp_addlinkedsrvlogin @rmtsrvname = '" & nomeDb & "', @locallogin = NULL , @useself = N'False';"
        ' The statements are joined with semicolons into one string, so running it as a single
        ' command executes them in order.
        Return strQuery
    End Function

End Module
