Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Math

Public Class XfrmImportaMdb

    ''' <summary>
    ''' Runs whenever the form closes. The shared m_ChildFormNumber counter goes down by one only
    ''' when the form closes by itself. When the MDI parent is shutting down
    ''' (CloseReason.MdiFormClosing), the counter is left alone.
    ''' </summary>
    Private Sub XfrmImportaMdb_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason <> CloseReason.MdiFormClosing Then
            m_ChildFormNumber = m_ChildFormNumber - 1
        End If
    End Sub

    ''' <summary>
    ''' On load the form is placed at the parent's top-left corner. TestConnessione is then checked
    ''' before any import can start, and the form closes at once if it returns False.
    ''' </summary>
    Private Sub XfrmImportaMdb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0
        ' Exit Sub after Me.Close stops anything else in this handler from running on a form that
        ' is already closing.
        If TestConnessione() = False Then
            Me.Close()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Clicking the path box opens the folder picker. The ShowDialog result is not checked, so
    ''' cancelling copies back whatever SelectedPath already held, which may be the previous folder
    ''' or an empty string.
    ''' </summary>
    Private Sub txtPercorso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPercorso.Click
        FolderBrowser.ShowDialog(Me)
        txtPercorso.Text = FolderBrowser.SelectedPath
    End Sub
    ''' <summary>
    ''' Copies thirteen tables from the Access file into the SQL Server database, table by table.
    ''' For each table it deletes the destination rows, counts and reads the source rows, and
    ''' inserts them one at a time. Every delete and insert runs in one SqlTransaction on cnn, so
    ''' the replacement is committed only if all tables succeed. Any exception rolls the whole set
    ''' back and leaves the previous destination data in place.
    ''' </summary>
    Private Sub ImportaData()
        Dim strSql As String
        ' Transazione stays Nothing until BeginTransaction runs. The Catch block depends on this
        ' to tell whether anything needs rolling back.
        Dim Transazione As SqlTransaction
        ' ContRec holds the source row count of the table being copied. It is reused for every
        ' table and only drives the progress bar.
        Dim ContRec As Long
        Dim drd As OleDbDataReader
        ' The Access file name is fixed and appended to the chosen folder. For example, "C:\Dati"
        ' becomes "C:\Dati\dbArcGaltadex.mdb". An empty path box gives "\dbArcGaltadex.mdb", which
        ' is relative to the current drive root.
        Dim DbAgg As String = txtPercorso.Text + "\dbArcGaltadex.mdb"
        ' One SqlCommand is reused for every insert of every table. Its text, connection,
        ' transaction and parameters are reset for each row.
        Dim cmd As New SqlCommand
        ' One OleDbCommand on the Access connection is reused for every Count(*) and every SELECT.
        ' It is switched between scalar and reader use as each table is processed.
        Dim cmdMdb As New OleDbCommand
        Dim cnn As New SqlConnection(GetConnectionString)
        Me.Cursor = Cursors.WaitCursor
        ' The file check and the confirmation below both return before any connection is opened.
        ' On either early exit the wait cursor must be reset by hand.
        If System.IO.File.Exists(DbAgg) = False Then
            MsgBox("Attenzione!Impossibile continuare file access inesistente nel percorso selezionato", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Attenzione...")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' This confirmation is the last point where the user can back out. Past it, the
        ' destination tables are emptied inside the transaction.
        If MsgBox("Attenzione!La conferma di questa operazione cancellerà i dati adozionali contenuti nell'archivio e importerà i dati dell'archivio selezionato." & vbCrLf &
                  "Procedo con l'importazione?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Attenzione...") = MsgBoxResult.No Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The Access connection is created only after both checks pass, so early exits never build
        ' it.
        Dim cnm As New OleDbConnection(GetConnectionStringMdb(DbAgg))
        Try
            ' The Access connection is opened before the SQL Server one. If the .mdb cannot be
            ' opened, the exception reaches Catch while Transazione is still Nothing, and no
            ' rollback is attempted.
            cnm.Open()
            'Apre la connessione verso archivio Destinazione
            cnn.Open()
            'Cancella  i dati dalla tabella Adozione
            Transazione = cnn.BeginTransaction
            ' The label names the table in progress. The Catch message repeats its text, so an
            ' error report shows which table the import stopped on.
            lblInTrasferimento.Text = "Tabella Adozioni"
            ' Deletes every Adozioni row inside the transaction before reloading. A later failure
            ' therefore restores the deleted rows through rollback.
            Elimina_Dati_Tabella(Transazione, "Adozioni", cnn)
            'Importa dati dalla tabella  adozione Access Anno Passato
            cmdMdb.CommandType = CommandType.Text
            cmdMdb.Connection = cnm
            cmdMdb.CommandText = "SELECT Count(*) FROM Adozioni"
            ' ExecuteScalar on Count(*) gives the number of source rows. CType widens it to Long.
            ' It runs while no reader is open on cnm.
            ContRec = CType(cmdMdb.ExecuteScalar, Long)
            ' The source columns are listed explicitly. Rows are later read back by column name,
            ' so the order here does not have to match the INSERT.
            cmdMdb.CommandText = "SELECT [IdAdozioni],[CodTipoScuola],[CodScuola],[Classe],[Sezione],[CodSperimentazione],[CodSpecializzazione],[Combinazione], " & _
                                 "[CodISBN],[CodMateria],[CodEditore],[NuovaAdozione] ,[Consigliato], " & _
                                 "[DaAcquistare],[Disciplina],[CodProdotto],[AnnoAdo],[Tipologia],[CodTet] FROM Adozioni"
            drd = cmdMdb.ExecuteReader
            ' The bar is prepared with this table's row count before the loop. PerformStep then
            ' fires once for each row read.
            ImpostaprgBar(ContRec)
            Me.Refresh()
            ' Each Access row becomes one INSERT statement. That gives 19 destination columns: the
            ' Id as a parameter plus 18 quoted text values, matching the 19 listed columns.
            Do While drd.Read
                frmInizio.stsProgressBar.PerformStep()
                strSql = "INSERT Adozioni([IdAdozioni],[CodTipoScuola],[CodScuola],[Classe],[Sezione],[CodSperimentazione],[CodSpecializzazione],[Combinazione], "
                strSql &= " [CodISBN],[CodMateria],[CodEditore],[NuovaAdozione],[Consigliato], " _
                 & "[DaAcquistare],[Disciplina],[CodProdotto],[AnnoAdo],[Tipologia],[CodTet]) "
                strSql &= " Values("
                strSql &= "@IdAdozioni,"
                ' Parameters are cleared for every row because @IdAdozioni is added again each
                ' time. Without the Clear, the command would carry one copy of the parameter name
                ' per row already inserted.
                cmd.Parameters.Clear()
                ' Only the key is passed as a typed parameter, so its Access value type carries
                ' through AddWithValue. A DBNull in the source reaches SQL Server as NULL.
                cmd.Parameters.AddWithValue("@IdAdozioni", drd.Item("IdAdozioni"))
                ' Each non-key field goes through ToString.Trim, so a DBNull becomes an empty
                ' string before ScriviTesto. The result is wrapped in single quotes and sent as a
                ' SQL string literal.
                strSql &= "'" & ScriviTesto(drd.Item("CodTipoScuola").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("CodScuola").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Classe").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Sezione").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("CodSperimentazione").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("CodSpecializzazione").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Combinazione").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("CodISBN").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("CodMateria").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("CodEditore").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("NuovaAdozione").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Consigliato").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("DaAcquistare").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Disciplina").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("codProdotto").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("AnnoAdo").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Tipologia").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("CodTet").ToString.Trim) & "')"
                cmd.CommandText = strSql
                cmd.CommandType = CommandType.Text
                ' Connection and Transaction are assigned on every row. SqlClient rejects
                ' executing a command on a connection with a pending transaction unless the
                ' command is enlisted in it.
                cmd.Connection = cnn
                cmd.Transaction = Transazione
                cmd.ExecuteNonQuery()
            Loop
            ' The reader must be closed before cmdMdb runs the next Count(*) on cnm, because the
            ' Access connection cannot serve a second command while this reader is open.
            drd.Close()
            'Cancella  i dati dalla tabella AgenzieAlnerel
            lblInTrasferimento.Text = "Tabella AgenzieAlnerel"
            ' Each later table repeats the same cycle inside the same transaction: delete, count,
            ' read, insert row by row, close the reader.
            Elimina_Dati_Tabella(Transazione, "AgenzieAlnerel", cnn)
            'Importa dati dalla tabella AgenzieAlnerel
            cmdMdb.CommandText = "SELECT Count(*) FROM AgenzieAlnerel"
            ContRec = CType(cmdMdb.ExecuteScalar, Long)
            ' strSql holds the SELECT only briefly. It is copied into cmdMdb and then overwritten
            ' with the INSERT text in the loop.
            strSql = "SELECT [IdAgenziaAlnerel],[IdSezione],[Data],[DisPro],[Codice],[CodAgg],[CodCli],[RagSoc],[Indirizzo],[Cap],[IdComune],[IdProvincia],[IdRegione],[Piva]"
            strSql &= ",[Telefono],[Telefono2],[Fax],[Email],[Sito],[Note],[Flag_dg],[FlagSta],[Adoz],[ggAper],[OraAper],[Memo1],[MemoPro],[Esport],[Controllo],[ContEsport]"
            strSql &= ",[TipoExportScuola],[ContEsportTrend],[FlagDistretti] From AgenzieAlnerel"
            cmdMdb.CommandText = strSql
            cmdMdb.CommandType = CommandType.Text
            cmdMdb.Connection = cnm
            drd = cmdMdb.ExecuteReader
            ImpostaprgBar(ContRec)
            Me.Refresh()
            Do While drd.Read
                ' The bar steps before the insert. A row that fails has already been counted on
                ' the bar when the exception is raised.
                frmInizio.stsProgressBar.PerformStep()
                strSql = "Insert AgenzieAlnerel("
                strSql &= " [IdAgenziaAlnerel],[IdSezione],[Data],[DisPro],[Codice],[CodAgg],[CodCli],[RagSoc],[Indirizzo],[Cap],[IdComune],[IdProvincia],[IdRegione],[Piva]"
                strSql &= ",[Telefono],[Telefono2],[Fax],[Email],[Sito],[Note],[Flag_dg],[FlagSta],[Adoz],[ggAper],[OraAper],[Memo1],[MemoPro],[Esport],[Controllo],"
                strSql &= "[ContEsport],[TipoExportScuola],[ContEsportTrend],[FlagDistretti])"
                strSql &= " Values("
                ' AgenzieAlnerel inserts 33 columns: the key parameter, then 32 values built from
                ' the current row.
                strSql &= "@IdAgenziaAlnerel,"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@IdAgenziaAlnerel", drd.Item("IdAgenziaAlnerel"))
                ' ScriviNumero's result is concatenated without quotes. Whatever it returns for a
                ' field, including an empty one, goes into the statement as bare SQL, unlike the
                ' quoted ScriviTesto values.
                strSql &= ScriviNumero(drd.Item("IdSezione").ToString.Trim) & ","
                ' Data is read as an object and turned into text with ToString. For a date value
                ' this uses the current culture's format, and that string is what gets quoted into
                ' the INSERT.
                strSql &= "'" & ScriviTesto(drd.Item("Data").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("DisPro").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Codice").ToString.Trim) & "',"
                ' drd.Item resolves names case-insensitively when no exact match exists, so
                ' "codAgg" finds the [CodAgg] column selected above.
                strSql &= "'" & ScriviTesto(drd.Item("codAgg").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("CodCli").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("RagSoc").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Indirizzo").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Cap").ToString.Trim) & "',"
                strSql &= ScriviNumero(drd.Item("IdComune").ToString.Trim) & ","
                strSql &= ScriviNumero(drd.Item("IdProvincia").ToString.Trim) & ","
                strSql &= ScriviNumero(drd.Item("IdRegione").ToString.Trim) & ","
                strSql &= "'" & ScriviTesto(drd.Item("Piva").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Telefono").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Telefono2").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Fax").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Email").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Sito").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Note").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Flag_dg").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("FlagSta").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Adoz").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("ggAper").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("OraAper").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Memo1").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("MemoPro").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Esport").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Controllo").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("ContEsport").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("TipoExportScuola").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("ContEsportTrend").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("FlagDistretti").ToString.Trim) & "')"
                cmd.CommandText = strSql
                cmd.CommandType = CommandType.Text
                cmd.Connection = cnn
                cmd.Transaction = Transazione
                cmd.ExecuteNonQuery()
            Loop
            drd.Close()
            'Cancella  i dati dalla tabella AgenzieProvince
            lblInTrasferimento.Text = "Tabella AgenzieProvince"
            Elimina_Dati_Tabella(Transazione, "AgenzieProvince", cnn)
            'Importa dati dalla tabella AgenzieProvince
            cmdMdb.CommandText = "SELECT Count(*) FROM AgenzieProvince"
            ContRec = CType(cmdMdb.ExecuteScalar, Long)
            ' AgenzieProvince has six columns: the agency key as a parameter, the province through
            ' ScriviNumero, and four quoted text fields.
            strSql = "SELECT [IdAgenzia],[IdProvincia],[ScuoleSU],[ScuoleMM],[ScuoleEE],[CodEd] From AgenzieProvince"
            cmdMdb.CommandText = strSql
            cmdMdb.CommandType = CommandType.Text
            cmdMdb.Connection = cnm
            drd = cmdMdb.ExecuteReader
            ImpostaprgBar(ContRec)
            Me.Refresh()
            Do While drd.Read
                frmInizio.stsProgressBar.PerformStep()
                strSql = "Insert AgenzieProvince([IdAgenzia],[IdProvincia],[ScuoleSU],[ScuoleMM],[ScuoleEE],[CodEd])"
                strSql &= " Values("
                strSql &= "@IdAgenzia,"
                cmd.Parameters.Clear()
                ' @IdAgenzia is re-added for each row after the Clear above. The same name is used
                ' again in the AgenzieDistretti block, which clears its own parameters too.
                cmd.Parameters.AddWithValue("@IdAgenzia", drd.Item("IdAgenzia"))
                strSql &= ScriviNumero(drd.Item("IdProvincia").ToString.Trim) & ","
                strSql &= "'" & ScriviTesto(drd.Item("ScuoleSU").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("ScuoleMM").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("ScuoleEE").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("CodEd").ToString.Trim) & "')"
                cmd.CommandText = strSql
                cmd.CommandType = CommandType.Text
                cmd.Connection = cnn
                cmd.Transaction = Transazione
                cmd.ExecuteNonQuery()
            Loop
            drd.Close()
            'Cancella  i dati dalla tabella AgenzieDistretti
            lblInTrasferimento.Text = "Tabella AgenzieDistretti"
            Elimina_Dati_Tabella(Transazione, "AgenzieDistretti", cnn)
            'Importa dati dalla tabella AgenzieDistretti
            cmdMdb.CommandText = "SELECT Count(*) FROM AgenzieDistretti"
            ContRec = CType(cmdMdb.ExecuteScalar, Long)
            ' AgenzieDistretti carries 32 columns: IdAgenzia, IdProvincia and the thirty fields
            ' Dist001 through Dist030. The INSERT below lists them in the same order.
            strSql = "SELECT [IdAgenzia],[IdProvincia],[Dist001],[Dist002],[Dist003],[Dist004],[Dist005],[Dist006],[Dist007],[Dist008],[Dist009],[Dist010],"
            strSql &= "[Dist011],[Dist012],[Dist013],[Dist014],[Dist015],[Dist016],[Dist017],[Dist018],[Dist019],[Dist020],"
            strSql &= "[Dist021],[Dist022],[Dist023],[Dist024],[Dist025],[Dist026],[Dist027],[Dist028],[Dist029],[Dist030] From AgenzieDistretti"
            cmdMdb.CommandText = strSql
            cmdMdb.CommandType = CommandType.Text
            cmdMdb.Connection = cnm
            drd = cmdMdb.ExecuteReader
            ImpostaprgBar(ContRec)
            Me.Refresh()
            Do While drd.Read
                frmInizio.stsProgressBar.PerformStep()
                ' The VALUES list must line up one-to-one with this column list. Here that means 1
                ' parameter, 1 bare number and 30 quoted values, 32 in all.
                strSql = "Insert AgenzieDistretti([IdAgenzia],[IdProvincia],[Dist001],[Dist002],[Dist003],[Dist004],[Dist005],[Dist006],[Dist007],[Dist008],[Dist009],[Dist010],"
                strSql &= "[Dist011],[Dist012],[Dist013],[Dist014],[Dist015],[Dist016],[Dist017],[Dist018],[Dist019],[Dist020],"
                strSql &= "[Dist021],[Dist022],[Dist023],[Dist024],[Dist025],[Dist026],[Dist027],[Dist028],[Dist029],[Dist030])"
                strSql &= " Values("
                strSql &= "@IdAgenzia,"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@IdAgenzia", drd.Item("IdAgenzia"))
                strSql &= ScriviNumero(drd.Item("IdProvincia").ToString.Trim) & ","
                ' All thirty Dist fields go through ScriviTesto and quotes, so each is sent as a
                ' string whatever its type in Access.
                strSql &= "'" & ScriviTesto(drd.Item("Dist001").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist002").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist003").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist004").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist005").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist006").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist007").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist008").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist009").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist010").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist011").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist012").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist013").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist014").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist015").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist016").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist017").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist018").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist019").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist020").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist021").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist022").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist023").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist024").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist025").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist026").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist027").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist028").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist029").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Dist030").ToString.Trim) & "')"
                cmd.CommandText = strSql
                cmd.CommandType = CommandType.Text
                cmd.Connection = cnn
                cmd.Transaction = Transazione
                cmd.ExecuteNonQuery()
            Loop
            drd.Close()
            'Cancella  i dati dalla tabella Editori
            lblInTrasferimento.Text = "Tabella Editori"
            Elimina_Dati_Tabella(Transazione, "Editori", cnn)
            'Importa dati dalla tabella Editori
            cmdMdb.CommandText = "SELECT Count(*) FROM Editori"
            ContRec = CType(cmdMdb.ExecuteScalar, Long)
            ' The Access columns are upper-case here. The loop reads them as "CodEd", "Sigla" and
            ' so on, which works through the reader's case-insensitive name lookup.
            strSql = "SELECT [CODED],[CODAGG],[SIGLA],[EDITORE],[EDITOREAIE],[INDI],[CAP],[COMUNE],[PRO],[GESTITO],[CODEDALT],[DISTRIB],[RAGGEDI],[TEL],[TEL2],[FAX],[INTERNET],[EMAIL] From Editori"
            cmdMdb.CommandText = strSql
            cmdMdb.CommandType = CommandType.Text
            cmdMdb.Connection = cnm
            drd = cmdMdb.ExecuteReader
            ImpostaprgBar(ContRec)
            Me.Refresh()
            Do While drd.Read
                frmInizio.stsProgressBar.PerformStep()
                strSql = "Insert Editori([CODED],[CODAGG],[SIGLA],[EDITORE],[EDITOREAIE],[INDI],[CAP],[COMUNE],[PRO],[GESTITO],"
                strSql &= "[CODEDALT], [DISTRIB], [RAGGEDI],[TEL],[TEL2],[FAX],[INTERNET],[EMAIL])"
                strSql &= " Values("
                ' The parameter is named @CodEd but fills the [CODED] column. Its position in
                ' VALUES, first, is what matches it to that column.
                strSql &= "@CodEd,"
                cmd.Parameters.Clear()
                ' The value comes from the CODED source column, found by the case-insensitive
                ' lookup, and keeps its Access type through AddWithValue.
                cmd.Parameters.AddWithValue("@CodEd", drd.Item("CodEd"))
                strSql &= "'" & ScriviTesto(drd.Item("CodAgg").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Sigla").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Editore").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("EditoreAie").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Indi").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Cap").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Comune").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Pro").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Gestito").ToString.Trim) & "',"
                ' "CodeDalt" matches the selected [CODEDALT] column only because the lookup
                ' ignores case.
                strSql &= "'" & ScriviTesto(drd.Item("CodeDalt").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Distrib").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("RaggEdi").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Tel").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Tel2").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Fax").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Internet").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Email").ToString.Trim) & "')"
                cmd.CommandText = strSql
                cmd.CommandType = CommandType.Text
                cmd.Connection = cnn
                cmd.Transaction = Transazione
                cmd.ExecuteNonQuery()
            Loop
            drd.Close()
            'Cancella  i dati dalla tabella MappaScuola
            lblInTrasferimento.Text = "Tabella MappaScuola"
            Elimina_Dati_Tabella(Transazione, "MappaScuola", cnn)
            'Importa dati dalla tabella MappaScuola
            cmdMdb.CommandText = "SELECT Count(*) FROM MappaScuola"
            ContRec = CType(cmdMdb.ExecuteScalar, Long)
            ' MappaScuola reads 25 columns. The values below mix quoted text, ScriviDecimale and
            ' ScriviNumero output in the same order as the column list.
            strSql = "SELECT [IdMappaScuola],[CodScuola],[TipoScuola],[CodSpr],[CodSpe],[Sezione],[Classe],[Alunni],[Suffisso],[Licei],[Classico],[TipoInserimento],"
            strSql &= "[NumDelibera],[DataDelibera],[CausaleSforamento],[TestoMotivo],[FlagTetto],[TettoSpesa],[Spesa],[AlunniNonVedenti],[AlunniIpovedenti],"
            strSql &= "[AlunniDislessici],[Cod_Tet],[NProt],[DataProt] From MappaScuola"
            cmdMdb.CommandText = strSql
            cmdMdb.CommandType = CommandType.Text
            cmdMdb.Connection = cnm
            drd = cmdMdb.ExecuteReader
            ImpostaprgBar(ContRec)
            Me.Refresh()
            Do While drd.Read
                frmInizio.stsProgressBar.PerformStep()
                strSql = "Insert MappaScuola([IdMappaScuola],[CodScuola],[TipoScuola],[CodSpr],[CodSpe],[Sezione],[Classe],[Alunni],"
                strSql &= "[Suffisso], [Licei], [Classico], [TipoInserimento],"
                strSql &= "[NumDelibera],[DataDelibera],[CausaleSforamento],[TestoMotivo],[FlagTetto],[TettoSpesa],[Spesa],[AlunniNonVedenti],[AlunniIpovedenti],"
                strSql &= "[AlunniDislessici],[Cod_Tet],[NProt],[DataProt])"
                strSql &= " Values("
                strSql &= "@IdMappaScuola,"
                cmd.Parameters.Clear()
                ' The key is passed by parameter. The other 24 values are written directly into
                ' the statement text.
                cmd.Parameters.AddWithValue("@IdMappaScuola", drd.Item("IdMappaScuola"))
                strSql &= "'" & ScriviTesto(drd.Item("CodScuola").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("TipoScuola").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("CodSpr").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("CodSpe").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Sezione").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Classe").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Alunni").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Suffisso").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Licei").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Classico").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("TipoInserimento").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("NumDelibera").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("DataDelibera").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("CausaleSforamento").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("TestoMotivo").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("FlagTetto").ToString.Trim) & "',"
                ' TettoSpesa and Spesa pass through ScriviDecimale without quotes, so its output
                ' is placed as a bare numeric literal.
                strSql &= ScriviDecimale(drd.Item("TettoSpesa").ToString.Trim) & ","
                strSql &= ScriviDecimale(drd.Item("Spesa").ToString.Trim) & ","
                ' "AlunniIpoVedenti" on the next line differs in case from the selected
                ' [AlunniIpovedenti]. The reader still finds it.
                strSql &= ScriviNumero(drd.Item("AlunniNonVedenti").ToString.Trim) & ","
                strSql &= ScriviNumero(drd.Item("AlunniIpoVedenti").ToString.Trim) & ","
                strSql &= ScriviNumero(drd.Item("AlunniDislessici").ToString.Trim) & ","
                strSql &= "'" & ScriviTesto(drd.Item("Cod_Tet").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("NProt").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("DataProt").ToString.Trim) & "')"
                cmd.CommandText = strSql
                cmd.CommandType = CommandType.Text
                cmd.Connection = cnn
                cmd.Transaction = Transazione
                cmd.ExecuteNonQuery()
            Loop
            drd.Close()
            'Cancella  i dati dalla tabella Protocollo
            lblInTrasferimento.Text = "Tabella Protocollo"
            Elimina_Dati_Tabella(Transazione, "Protocollo", cnn)
            'Importa dati dalla tabella Protocollo
            cmdMdb.CommandText = "SELECT Count(*) FROM Protocollo"
            ContRec = CType(cmdMdb.ExecuteScalar, Long)
            ' Protocollo copies six columns. The number is passed as a parameter and the date and
            ' flag fields as quoted text.
            strSql = "SELECT [NumProtocollo],[DataProtocollo],[CodScuola],[Esportato],[DataEsportazione],[Stampato] From Protocollo"
            cmdMdb.CommandText = strSql
            cmdMdb.CommandType = CommandType.Text
            cmdMdb.Connection = cnm
            drd = cmdMdb.ExecuteReader
            ImpostaprgBar(ContRec)
            Me.Refresh()
            Do While drd.Read
                frmInizio.stsProgressBar.PerformStep()
                ' The target is written schema-qualified as dbo.Protocollo here, while most other
                ' tables use the bare name and the connection's default schema.
                strSql = "Insert dbo.Protocollo([NumProtocollo],[DataProtocollo],[CodScuola],[Esportato],[DataEsportazione],[Stampato])"
                strSql &= " Values("
                strSql &= "@NumProtocollo,"
                cmd.Parameters.Clear()
                ' The protocol number keeps its source type through AddWithValue. The text in
                ' DataProtocollo and DataEsportazione comes from ToString, so it follows the
                ' current culture's format.
                cmd.Parameters.AddWithValue("@NumProtocollo", drd.Item("NumProtocollo"))
                strSql &= "'" & ScriviTesto(drd.Item("DataProtocollo").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("CodScuola").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Esportato").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("dataEsportazione").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Stampato").ToString.Trim) & "')"

                cmd.CommandText = strSql
                cmd.CommandType = CommandType.Text
                cmd.Connection = cnn
                cmd.Transaction = Transazione
                cmd.ExecuteNonQuery()
            Loop
            drd.Close()
            'Cancella  i dati dalla tabella Scuole
            lblInTrasferimento.Text = "Tabella Scuole"
            Elimina_Dati_Tabella(Transazione, "Scuole", cnn)
            'Importa dati dalla tabella Scuole
            cmdMdb.CommandText = "SELECT Count(*) FROM Scuole"
            ContRec = CType(cmdMdb.ExecuteScalar, Long)
            ' Scuole copies 19 columns.
            strSql = "SELECT [CodScuola],[ExCodice],[NomeScuola],[Indirizzo],[Frazione],[Cap],[IdComune],[IdProvincia],[IdRegione],[Telefono],[Telefono2],"
            strSql &= "[Fax],[Email],[Sito],[SeVar],[DataVariazione],[CodSede],[TipoIstituto],[Distretto] From Scuole"
            cmdMdb.CommandText = strSql
            cmdMdb.CommandType = CommandType.Text
            cmdMdb.Connection = cnm
            drd = cmdMdb.ExecuteReader
            ImpostaprgBar(ContRec)
            Me.Refresh()
            Do While drd.Read
                frmInizio.stsProgressBar.PerformStep()
                ' This INSERT uses no @ placeholder. All 19 values are built into the text, the
                ' first being the quoted school code.
                strSql = "Insert dbo.Scuole([CodScuola],[ExCodice],[NomeScuola],[Indirizzo],[Frazione],[Cap],[IdComune],[IdProvincia],[IdRegione],[Telefono],[Telefono2],"
                strSql &= "[Fax],[Email],[Sito],[SeVar],[DataVariazione],[CodSede],[TipoIstituto],[Distretto])"
                strSql &= " Values("
                strSql &= "'" & ScriviTesto(drd.Item("CodScuola").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("ExCodice").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("NomeScuola").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Indirizzo").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Frazione").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Cap").ToString.Trim) & "',"
                ' The three Id columns take ScriviNumero output without quotes. The remaining 16
                ' are quoted ScriviTesto output.
                strSql &= ScriviNumero(drd.Item("IdComune").ToString.Trim) & ","
                strSql &= ScriviNumero(drd.Item("IdProvincia").ToString.Trim) & ","
                strSql &= ScriviNumero(drd.Item("IdRegione").ToString.Trim) & ","
                strSql &= "'" & ScriviTesto(drd.Item("Telefono").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Telefono2").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Fax").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("email").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Sito").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Sevar").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("DataVariazione").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("CodSede").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("TipoIstituto").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Distretto").ToString.Trim) & "')"
                cmd.CommandText = strSql
                cmd.CommandType = CommandType.Text
                cmd.Connection = cnn
                cmd.Transaction = Transazione
                cmd.ExecuteNonQuery()
            Loop
            drd.Close()
            'Cancella  i dati dalla tabella SediScolastiche
            lblInTrasferimento.Text = "Tabella SediScolastiche"
            Elimina_Dati_Tabella(Transazione, "SediScolastiche", cnn)
            'Importa dati dalla tabella SediScolastiche
            cmdMdb.CommandText = "SELECT Count(*) FROM SediScolastiche"
            ContRec = CType(cmdMdb.ExecuteScalar, Long)
            ' SediScolastiche copies 16 columns.
            strSql = "SELECT [CodSede],[NomeSede],[Indirizzo],[Frazione],[Cap],[IdComune],[IdProvincia],[IdRegione],[Telefono],[Telefono2],[Fax],[EmailIstituzionale],[Email],[SeVar],[DataVariazione],[Distretto] From SediScolastiche"
            cmdMdb.CommandText = strSql
            cmdMdb.CommandType = CommandType.Text
            cmdMdb.Connection = cnm
            drd = cmdMdb.ExecuteReader
            ImpostaprgBar(ContRec)
            Me.Refresh()
            Do While drd.Read
                frmInizio.stsProgressBar.PerformStep()
                ' As with Scuole, this INSERT uses no @ placeholder. All 16 values are built from
                ' the current row.
                strSql = "Insert SediScolastiche([CodSede],[NomeSede],[Indirizzo],[Frazione],[Cap],[IdComune],[IdProvincia],[IdRegione],[Telefono],[Telefono2],[Fax],[EmailIstituzionale],[Email],[SeVar],[DataVariazione],[Distretto])"
                strSql &= " Values("
                strSql &= "'" & ScriviTesto(drd.Item("CodSede").ToString.Trim()) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("NomeSede").ToString.Trim()) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Indirizzo").ToString.Trim()) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Frazione").ToString.Trim()) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Cap").ToString.Trim()) & "',"
                strSql &= ScriviNumero(drd.Item("IdComune").ToString.Trim()) & ","
                strSql &= ScriviNumero(drd.Item("IdProvincia").ToString.Trim()) & ","
                strSql &= ScriviNumero(drd.Item("IdRegione").ToString.Trim()) & ","
                strSql &= "'" & ScriviTesto(drd.Item("Telefono").ToString.Trim()) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Telefono2").ToString.Trim()) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Fax").ToString.Trim()) & "',"
                ' "emailIstituzionale" and "email" match [EmailIstituzionale] and [Email] through
                ' the case-insensitive lookup.
                strSql &= "'" & ScriviTesto(drd.Item("emailIstituzionale").ToString.Trim()) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("email").ToString.Trim()) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Sevar").ToString.Trim()) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("DataVariazione").ToString.Trim()) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Distretto").ToString.Trim) & "')"
                cmd.CommandText = strSql
                cmd.CommandType = CommandType.Text
                cmd.Connection = cnn
                cmd.Transaction = Transazione
                cmd.ExecuteNonQuery()
            Loop
            drd.Close()
            'Cancella  i dati dalla tabella SocioAgenzie
            lblInTrasferimento.Text = "Tabella SocioAgenzie"
            Elimina_Dati_Tabella(Transazione, "SocioAgenzie", cnn)
            'Importa dati dalla tabella SocioAgenzie
            cmdMdb.CommandText = "SELECT Count(*) FROM SocioAgenzie"
            ContRec = CType(cmdMdb.ExecuteScalar, Long)
            ' SocioAgenzie has three columns, all passed as parameters.
            strSql = "SELECT [IdSocio], [IdAgenzia], [IdQualifica] From SocioAgenzie"
            cmdMdb.CommandText = strSql
            cmdMdb.CommandType = CommandType.Text
            cmdMdb.Connection = cnm
            drd = cmdMdb.ExecuteReader
            ImpostaprgBar(ContRec)
            Me.Refresh()
            Do While drd.Read
                frmInizio.stsProgressBar.PerformStep()
                ' This is the only table with every value parameterized. The command text is the
                ' same for every row and only the three parameter values change.
                strSql = "Insert dbo.SocioAgenzie([IdSocio], [IdAgenzia], [IdQualifica])"
                strSql &= " Values("
                strSql &= "@IdSocio,@IdAgenzia,@IdQualifica)"
                cmd.Parameters.Clear()
                ' The three parameters are re-added in the same order after Clear on each row.
                ' Each value is the raw Access object, so DBNull becomes SQL NULL.
                cmd.Parameters.AddWithValue("@IdSocio", drd.Item("IdSocio"))
                cmd.Parameters.AddWithValue("@IdAgenzia", drd.Item("IdAgenzia"))
                cmd.Parameters.AddWithValue("@IdQualifica", drd.Item("IdQualifica"))
                cmd.CommandText = strSql
                cmd.CommandType = CommandType.Text
                cmd.Connection = cnn
                cmd.Transaction = Transazione
                cmd.ExecuteNonQuery()
            Loop
            drd.Close()
            'Cancella  i dati dalla tabella SocioAlnerel
            lblInTrasferimento.Text = "Tabella SocioAlnerel"
            Elimina_Dati_Tabella(Transazione, "SocioAlnerel", cnn)
            'Importa dati dalla tabella SocioAlnerel
            cmdMdb.CommandText = "SELECT Count(*) FROM SocioAlnerel"
            ContRec = CType(cmdMdb.ExecuteScalar, Long)
            ' SELECT * is used here. Columns are read by name below, so any extra source columns
            ' are simply never read.
            strSql = "SELECT * From SocioAlnerel"
            cmdMdb.CommandText = strSql
            cmdMdb.CommandType = CommandType.Text
            cmdMdb.Connection = cnm
            drd = cmdMdb.ExecuteReader
            ImpostaprgBar(ContRec)
            Me.Refresh()
            Do While drd.Read
                frmInizio.stsProgressBar.PerformStep()
                ' SocioAlnerel inserts 35 columns: the IdSocio parameter and 34 built values, in
                ' the order of this list.
                strSql = "Insert SocioAlnerel([IdSocio],[IdAgenziaAlnerel],[IdSezione],[NumTessera],[Cognome],[Nome],[DataNasc],[Sesso],[IdComuneNasc],[IdProvinciaNasc]"
                strSql &= ",[IdComuneRes],[IdProvinciaRes],[IndirizzoRes],[CapRes],[IdComuneLav],[IdProvinciaLav],[IndirizzoLav],[CapLav]"
                strSql &= ",[Telefono],[Cellulare],[Fax],[CodFisc],[IdCaricaSezione],[IdCaricaNazionale],[Email],[ZonaVaria],[PosizioneLavorativa]"
                strSql &= ",[QuotaNazionale],[QuotaSezione],[Note],[Privacy],[ContEsport],[UltimoAnnoPagato],[PolizzaRas],[PolizzaPrevidenzaRas])"
                strSql &= " Values("
                strSql &= "@IdSocio,"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@IdSocio", drd.Item("IdSocio"))
                ' The location and office ids in this row (agency, section, birth, residence and
                ' work comune and province, charges) all take bare ScriviNumero output.
                strSql &= ScriviNumero(drd.Item("IdAgenziaAlnerel").ToString.Trim) & ","
                strSql &= ScriviNumero(drd.Item("IdSezione").ToString.Trim) & ","
                strSql &= "'" & ScriviTesto(drd.Item("NumTessera").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Cognome").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Nome").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("DataNasc").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Sesso").ToString.Trim) & "',"
                strSql &= ScriviNumero(drd.Item("IdComuneNasc").ToString.Trim) & ","
                strSql &= ScriviNumero(drd.Item("IdProvinciaNasc").ToString.Trim) & ","
                strSql &= ScriviNumero(drd.Item("IdComuneRes").ToString.Trim) & ","
                strSql &= ScriviNumero(drd.Item("IdProvinciaRes").ToString.Trim) & ","
                strSql &= "'" & ScriviTesto(drd.Item("IndirizzoRes").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("CapRes").ToString.Trim) & "',"
                strSql &= ScriviNumero(drd.Item("IdComuneLav").ToString.Trim) & ","
                strSql &= ScriviNumero(drd.Item("IdProvinciaLav").ToString.Trim) & ","
                strSql &= "'" & ScriviTesto(drd.Item("IndirizzoLav").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("CapLav").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Telefono").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Cellulare").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Fax").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("CodFisc").ToString.Trim) & "',"
                strSql &= ScriviNumero(drd.Item("IdCaricaSezione").ToString.Trim) & ","
                strSql &= ScriviNumero(drd.Item("IdCaricaNazionale").ToString.Trim) & ","
                strSql &= "'" & ScriviTesto(drd.Item("Email").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("ZonaVaria").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("PosizioneLavorativa").ToString.Trim) & "',"
                ' QuotaNazionale and QuotaSezione pass through ScriviDecimale, like the
                ' MappaScuola amounts. Here the result is also wrapped in quotes, so these two
                ' values are sent as string literals.
                strSql &= "'" & ScriviDecimale(drd.Item("QuotaNazionale").ToString.Trim) & "',"
                strSql &= "'" & ScriviDecimale(drd.Item("QuotaSezione").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Note").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("Privacy").ToString.Trim) & "',"
                ' ContEsport is a bare ScriviNumero value. UltimoAnnoPagato, which follows, is
                ' quoted text.
                strSql &= ScriviNumero(drd.Item("ContEsport").ToString.Trim) & ","
                strSql &= "'" & ScriviTesto(drd.Item("UltimoAnnoPagato").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("PolizzaRas").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("PolizzaPrevidenzaRas").ToString.Trim) & "')"
                cmd.CommandText = strSql
                cmd.CommandType = CommandType.Text
                cmd.Connection = cnn
                cmd.Transaction = Transazione
                cmd.ExecuteNonQuery()
            Loop
            drd.Close()
            'Cancella  i dati dalla tabella SocioDistretti
            lblInTrasferimento.Text = "Tabella SocioDistretti"
            Elimina_Dati_Tabella(Transazione, "SocioDistretti", cnn)
            'Importa dati dalla tabella SocioDistretti
            cmdMdb.CommandText = "SELECT Count(*) FROM SocioDistretti"
            ContRec = CType(cmdMdb.ExecuteScalar, Long)
            ' SocioDistretti copies four columns. IdSocio is a parameter and the other three are
            ' quoted text.
            strSql = "SELECT [Utente],[IdSocio],[CodDistretto],[CodEd] From SocioDistretti"
            cmdMdb.CommandText = strSql
            cmdMdb.CommandType = CommandType.Text
            cmdMdb.Connection = cnm
            drd = cmdMdb.ExecuteReader
            ImpostaprgBar(ContRec)
            Me.Refresh()
            Do While drd.Read
                frmInizio.stsProgressBar.PerformStep()
                strSql = "Insert dbo.SocioDistretti([Utente],[IdSocio],[CodDistretto],[CodEd])"
                strSql &= " Values("
                ' The parameter need not come first. It sits second in VALUES to match [IdSocio]'s
                ' position in the column list, and SqlClient binds it by name.
                strSql &= "'" & ScriviTesto(drd.Item("Utente").ToString.Trim) & "',"
                strSql &= "@IdSocio,"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@IdSocio", drd.Item("IdSocio"))
                strSql &= "'" & ScriviTesto(drd.Item("codDistretto").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("CodEd").ToString.Trim) & "')"
                cmd.CommandText = strSql
                cmd.CommandType = CommandType.Text
                cmd.Connection = cnn
                cmd.Transaction = Transazione
                cmd.ExecuteNonQuery()
            Loop
            drd.Close()
            'Cancella  i dati dalla tabella ZonaAgenti
            lblInTrasferimento.Text = "Tabella ZonaAgenti"
            Elimina_Dati_Tabella(Transazione, "ZonaAgenti", cnn)
            'Importa dati dalla tabella ZonaAgenti
            cmdMdb.CommandText = "SELECT Count(*) FROM ZonaAgenti"
            ContRec = CType(cmdMdb.ExecuteScalar, Long)
            ' ZonaAgenti has two columns, both quoted text.
            strSql = "SELECT [CodMeccanografico],[NumTessera] From ZonaAgenti"
            cmdMdb.CommandText = strSql
            cmdMdb.CommandType = CommandType.Text
            cmdMdb.Connection = cnm
            drd = cmdMdb.ExecuteReader
            ImpostaprgBar(ContRec)
            Me.Refresh()
            Do While drd.Read
                frmInizio.stsProgressBar.PerformStep()
                ' This INSERT has no @ placeholder and the loop does not clear cmd.Parameters.
                strSql = "Insert ZonaAgenti([CodMeccanografico],[NumTessera])"
                strSql &= " Values("
                strSql &= "'" & ScriviTesto(drd.Item("CodMeccanografico").ToString.Trim) & "',"
                strSql &= "'" & ScriviTesto(drd.Item("NumTessera").ToString.Trim) & "')"
                cmd.CommandText = strSql
                cmd.CommandType = CommandType.Text
                cmd.Connection = cnn
                cmd.Transaction = Transazione
                cmd.ExecuteNonQuery()
            Loop
            drd.Close()

            ' The commit comes only after all thirteen tables have been emptied and reloaded.
            ' Until this call no change is visible outside the transaction, and closing cnn
            ' without it would discard the work.
            Transazione.Commit()
            cnn.Close()
            ' The Access connection was only read from, so closing it ends nothing that needs
            ' saving.
            cnm.Close()
            ' The label is cleared and the bar is driven through modPrivato.ImpostaprgBar with
            ' 100. This is the final progress state shown before the success message.
            lblInTrasferimento.Text = ""
            modPrivato.ImpostaprgBar(100)
            Me.Refresh()
            Me.Cursor = Cursors.Default
            MsgBox("Importazione avvenuta con successo", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Messaggio...")
        Catch ex As Exception
            ' The cursor is reset first so the error box is not shown under a wait cursor.
            Me.Cursor = Cursors.Default
            ' The message combines the table name still on the label with the exception text,
            ' telling the user where the import stopped.
            MsgBox("Errore in fase di importazione ObtaFen Access, " & Trim(lblInTrasferimento.Text) & vbCrLf & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Messaggio...")
            ' Transazione is still Nothing if opening either connection failed. Otherwise the
            ' rollback restores every table deleted or partly reloaded so far.
            If Transazione IsNot Nothing Then
                Transazione.Rollback()
            End If
            ' Both connections are closed here whether or not they opened. Close on a connection
            ' that never opened does nothing.
            cnn.Close()
            cnm.Close()
        End Try
    End Sub


    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub btnImporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImporta.Click
        ' Both the import confirmation and the file check happen inside ImportaData, so the button
        ' just starts it.
        ImportaData()
    End Sub
    ''' <summary>
    ''' Deletes every row of the named table with the given connection and transaction. The table
    ''' name is concatenated directly into the DELETE, so callers pass only the fixed names used in
    ''' ImportaData.
    ''' </summary>
    Private Sub Elimina_Dati_Tabella(ByVal nomeTransazione As SqlTransaction, ByVal nomeTabella As String, ByVal nomeConnessione As SqlConnection)
        Dim cmd As New SqlCommand
        cmd.CommandText = "Delete From " & nomeTabella
        cmd.CommandType = CommandType.Text
        cmd.Connection = nomeConnessione
        ' The command joins the caller's transaction. A rollback in ImportaData then restores the
        ' deleted rows along with undoing the inserts.
        cmd.Transaction = nomeTransazione
        cmd.ExecuteNonQuery()
    End Sub
End Class
