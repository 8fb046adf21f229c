Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATABASE.Query.Application
Imports System.Data.SqlClient
Imports CALRIRIA.DATABASE.PublicVariabili

Namespace Query.DATI.TBL
Partial Public Class DocenteOrario


    ''' <summary>
    ''' Restituisce la ricerca di Record sulla tabella Tbl_DocenteOrari da TBL_DOCENTEORARIO restituendo una datatable
    ''' </summary>
    ''' <param name="iClasse">Oggetto con i valori di ricerca sulla tabella Tbl_DocenteOrari</param>
    ''' <returns>ritorna una datatable di tipo TBL_DOCENTEORARIO</returns>
    Public Function GetRecord(iClasse As TBL_DOCENTEORARIO, iFlagLike As Boolean, ByRef iErr As String) As System.Data.DataTable
        ' Every optional filter below is appended as " AND ...", and the fixed "WHERE 1=1" keeps
        ' the query valid whether zero, one or all of the filters are added.
        Dim Sql As String = "SELECT [id],[Codice_Docenti],[Lun],[Mar],[Mer],[Gio],[Ven],[Sab],CodFis   FROM Tbl_DocenteOrari  WHERE 1=1"
        ' The Id filter is added only for positive values, so Id = 5 appends " AND id=5" and Id =
        ' 0 adds nothing. IIf evaluates both branches, so the concatenation is built either way.
        Sql += IIf(iClasse.Id > 0, " AND id=" & iClasse.Id, "")
        ' Text filters are trimmed and tested for exact equality. Doubling single quotes keeps the
        ' value inside the SQL literal, so AB'C becomes 'AB''C'. A blank value adds no filter.
        ' Codice_Docenti and CodFis must not be Nothing, because Trim is called on them before the
        ' Try.
        Sql += IIf(iClasse.Codice_Docenti.Trim.Length > 0, " AND Codice_Docenti='" & iClasse.Codice_Docenti.Trim.Replace("'", "''") & "'", "")
        ' When Id is not positive and both text fields are blank, no filter is added and the query
        ' returns the whole table.
        Sql += IIf(iClasse.CodFis.Trim.Length > 0, " AND CodFis='" & iClasse.CodFis.Trim.Replace("'", "''") & "'", "")

        Try
            ' iErr is passed on ByRef, so PopolaDATI can report its own error text through it. Any
            ' exception thrown here is turned into a message in iErr, and the function returns
            ' Nothing.
            GetRecord = Dbbind.PopolaDATI(Sql, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString()
            GetRecord = Nothing
        End Try
    End Function


    ''' <summary>
    ''' The caller supplies the select list, the condition and the optional grouping and ordering.
    ''' Each fragment is inserted into the SQL text exactly as given, so literal values inside them
    ''' must already be quoted and escaped by the caller. iWhere cannot be blank because it follows
    ''' WHERE directly; pass "1=1" to read all rows.
    ''' </summary>
    Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByRef err As String) As System.Data.DataTable

        Dim Sql As String
        ' With iCampi "CodFis, Lun", iWhere "Id>0", an empty iGroupBy and iOrderBy "CodFis", the
        ' final text is " SELECT CodFis, Lun   FROM  Tbl_DocenteOrari  WHERE Id>0 Order By
        ' CodFis".
        Sql = " SELECT " & iCampi & "   FROM  Tbl_DocenteOrari  WHERE " & iWhere
        ' A blank or whitespace-only fragment leaves its clause out. Nothing is not accepted here,
        ' because Trim would throw before the Try.
        If iGroupBy.Trim.Length > 0 Then
            Sql += " Group By " & iGroupBy
        End If
        If iOrderBy.Trim.Length > 0 Then
            Sql += " Order By " & iOrderBy
        End If
        Try
            ' Errors are handled the same way as in GetRecord: the message goes into err and the
            ' result is Nothing.
            GetParametrico = Dbbind.PopolaDATI(Sql, err)
        Catch ex As Exception
            err = ex.Message.ToString()
            GetParametrico = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Aggiorna per Id una riga della tabella Tbl_DocenteOrari
    ''' </summary>
    ''' <param name="iClasse">Oggetto da aggiornare in tabella, popolato con i nuovi Valori</param>
    Public Function _UpdateRowById(iClasse As TBL_DOCENTEORARIO,
                                   ByRef iErr As String) As Boolean

        Dim sSQl As String

        ' The statement rewrites the six day columns and CodFis, and leaves Codice_Docenti
        ' unchanged. The Id is concatenated as a number, while the new values go through
        ' parameters. If no row has that Id, nothing changes and the function still returns True,
        ' because the row count from ExecuteNonQuery is not checked.
        sSQl = " Update  Tbl_DocenteOrari    " _
            & " Set  lun      =@lun        " _
            & ",mar      =@mar        " _
            & ",mer      =@mer        " _
           & ",gio   =@gio        " _
           & ",ven   =@ven        " _
           & ",sab   =@sab        " _
           & ",CodFis   =@CodFis" _
           & " Where id =" & iClasse.Id

        ' The connection is declared outside the Try so that the outer Catch can still close it.
        Dim cnMyCon As New SqlConnection
        Try
            Dim stringaDiconnessione As String
            ' Every write method in this class reads its connection string from the shared
            ' _StringheDiConnessione.StringaDati.
            stringaDiconnessione = _StringheDiConnessione.StringaDati
            cnMyCon.ConnectionString = stringaDiconnessione
            Try
                If cnMyCon.State = ConnectionState.Closed Then
                    cnMyCon.Open()
                End If
            Catch ex As Exception
                ' If the connection cannot be opened, the caller gets a fixed message instead of
                ' the exception text, and the method returns before any command is built.
                iErr = "Attenzione !!!" _
                & vbCrLf & " Non risulta esserci connessione con il Server" _
                & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmdMyCmd As SqlCommand = cnMyCon.CreateCommand
            cmdMyCmd.CommandText = sSQl
            ' Each day value is uppercased and trimmed before it is stored, so " 8-10 a " is saved
            ' as "8-10 A". None of the day fields may be Nothing.
            cmdMyCmd.Parameters.AddWithValue("@lun", iClasse.lun.ToUpper.Trim)
            cmdMyCmd.Parameters.AddWithValue("@mar", iClasse.mar.ToUpper.Trim)
            cmdMyCmd.Parameters.AddWithValue("@mer", iClasse.mer.ToUpper.Trim)
            cmdMyCmd.Parameters.AddWithValue("@gio", iClasse.gio.ToUpper.Trim)
            cmdMyCmd.Parameters.AddWithValue("@ven", iClasse.ven.ToUpper.Trim)
            cmdMyCmd.Parameters.AddWithValue("@sab", iClasse.Sab.ToUpper.Trim)
            ' CodFis is stored uppercased here, just as _InsertNewRow stores it.
            cmdMyCmd.Parameters.AddWithValue("@CodFis", iClasse.CodFis.ToUpper.Trim)
            cmdMyCmd.Connection = cnMyCon
            cmdMyCmd.ExecuteNonQuery()
            ' On success the connection is closed here, and on failure the Catch closes it, so it
            ' does not stay open after the command runs.
            If cnMyCon.State <> ConnectionState.Closed Then
                cnMyCon.Close()
            End If
            Return True
        Catch ex As Exception
            If cnMyCon.State <> ConnectionState.Closed Then cnMyCon.Close()
            ' Write errors return the full ex.ToString(), including the stack trace, while the
            ' read methods return only ex.Message.
            iErr = ex.ToString()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' This update matches rows by CodFis instead of Id, so every row that shares the fiscal code
    ''' gets the same six day values. Neither CodFis nor Codice_Docenti is changed.
    ''' </summary>
    Public Function _UpdateRowByCodFisDocente(iClasse As TBL_DOCENTEORARIO,
                                    ByRef iErr As String) As Boolean

        Dim sSQl As String

        sSQl = " Update  Tbl_DocenteOrari    " _
            & " Set         lun      =@lun        " _
            & ",mar      =@mar        " _
            & ",mer      =@mer        " _
           & ",gio   =@gio        " _
           & ",ven   =@ven        " _
           & ",sab   =@sab" _
           & " Where  CodFis =@CodFis"

        Dim cnMyCon As New SqlConnection
        Try
            Dim stringaDiconnessione As String
            stringaDiconnessione = _StringheDiConnessione.StringaDati
            cnMyCon.ConnectionString = stringaDiconnessione
            Try
                If cnMyCon.State = ConnectionState.Closed Then
                    cnMyCon.Open()
                End If
            Catch ex As Exception
                iErr = "Attenzione !!!" _
                & vbCrLf & " Non risulta esserci connessione con il Server" _
                & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmdMyCmd As SqlCommand = cnMyCon.CreateCommand
            cmdMyCmd.CommandText = sSQl
            cmdMyCmd.Parameters.AddWithValue("@lun", iClasse.lun.ToUpper.Trim)
            cmdMyCmd.Parameters.AddWithValue("@mar", iClasse.mar.ToUpper.Trim)
            cmdMyCmd.Parameters.AddWithValue("@mer", iClasse.mer.ToUpper.Trim)
            cmdMyCmd.Parameters.AddWithValue("@gio", iClasse.gio.ToUpper.Trim)
            cmdMyCmd.Parameters.AddWithValue("@ven", iClasse.ven.ToUpper.Trim)
            cmdMyCmd.Parameters.AddWithValue("@sab", iClasse.Sab.ToUpper.Trim)
            ' The CodFis used for matching is only trimmed, not uppercased. Whether a lower-case
            ' code matches the uppercased stored values depends on the database collation.
            cmdMyCmd.Parameters.AddWithValue("@CodFis", iClasse.CodFis.Trim)
            cmdMyCmd.Connection = cnMyCon
            ' If no row matches, the update still succeeds and the function returns True.
            cmdMyCmd.ExecuteNonQuery()
            If cnMyCon.State <> ConnectionState.Closed Then
                cnMyCon.Close()
            End If
            Return True
        Catch ex As Exception
            If cnMyCon.State <> ConnectionState.Closed Then cnMyCon.Close()
            iErr = ex.ToString()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Inserisce una nuova riga in tabella Tbl_DocenteOrari
    ''' </summary>
    ''' <param name="iClasse">Oggetto da inserire in tabella</param>
    Public Function _InsertNewRow(iClasse As TBL_DOCENTEORARIO,
                                  ByRef iErr As String) As Boolean

        Dim sSQl As String

        ' The id column is not in the insert list, so its value comes from the table definition
        ' and iClasse.Id is ignored.
        sSQl = " INSERT INTO Tbl_DocenteOrari " _
        & "([Codice_Docenti],[Lun],[Mar],[Mer],[Gio],[Ven],[Sab],CodFis  " _
        & "               )  VALUES (" _
        & "@Codice_Docenti" _
        & ",@lun" _
        & ",@mar" _
        & ",@mer" _
        & ",@gio" _
        & ",@ven" _
        & ",@sab" _
         & ",@CodFis)"

        Dim cnMyCon As New SqlConnection
        Try
            Dim stringaDiconnessione As String
            stringaDiconnessione = _StringheDiConnessione.StringaDati
            cnMyCon.ConnectionString = stringaDiconnessione
            Try
                If cnMyCon.State = ConnectionState.Closed Then
                    cnMyCon.Open()
                End If
            Catch ex As Exception
                iErr = "Attenzione !!!" _
                & vbCrLf & " Non risulta esserci connessione con il Server" _
                & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmdMyCmd As SqlCommand = cnMyCon.CreateCommand
            cmdMyCmd.CommandText = sSQl
            ' Codice_Docenti is only trimmed, while the day columns and CodFis are also
            ' uppercased, the same way _UpdateRowById stores them.
            cmdMyCmd.Parameters.AddWithValue("@Codice_Docenti", iClasse.Codice_Docenti.Trim)
            cmdMyCmd.Parameters.AddWithValue("@lun", iClasse.lun.ToUpper.Trim)
            cmdMyCmd.Parameters.AddWithValue("@mar", iClasse.mar.ToUpper.Trim)
            cmdMyCmd.Parameters.AddWithValue("@mer", iClasse.mer.ToUpper.Trim)
            cmdMyCmd.Parameters.AddWithValue("@gio", iClasse.gio.ToUpper.Trim)
            cmdMyCmd.Parameters.AddWithValue("@ven", iClasse.ven.ToUpper.Trim)
            cmdMyCmd.Parameters.AddWithValue("@sab", iClasse.Sab.ToUpper.Trim)
            cmdMyCmd.Parameters.AddWithValue("@CodFis", iClasse.CodFis.ToUpper.Trim)
            cmdMyCmd.Connection = cnMyCon
            ' The new id is not read back, so a caller that needs it must query again, for example
            ' with GetRecord.
            cmdMyCmd.ExecuteNonQuery()
            If cnMyCon.State <> ConnectionState.Closed Then
                cnMyCon.Close()
            End If
            Return True
        Catch ex As Exception
            If cnMyCon.State <> ConnectionState.Closed Then cnMyCon.Close()
            iErr = ex.ToString()
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Effettua la Delete fisica di una riga su tabella Tbl_DocenteOrari 
    ''' </summary>
    ''' <param name="iClasse">Oggetto da cancellare che deve essere popolato almeno del suo Id</param>
    Public Function _DeleteRowById(iClasse As TBL_DOCENTEORARIO, ByRef iErr As String) As Boolean

        ' The Id is concatenated as a number. An Id that does not exist deletes nothing, and the
        ' function still returns True.
        Dim sSQl As String = " Delete From Tbl_DocenteOrari " _
                           & " Where ID = " & iClasse.Id
        Dim cnMyCon As New SqlConnection
        Try
            Dim stringaDiconnessione As String
            stringaDiconnessione = _StringheDiConnessione.StringaDati
            cnMyCon.ConnectionString = stringaDiconnessione
            Try
                If cnMyCon.State = ConnectionState.Closed Then
                    cnMyCon.Open()
                End If
            Catch ex As Exception
                iErr = "Attenzione !!!" _
                & vbCrLf & " Non risulta esserci connessione con il Server" _
                & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmdMyCmd As SqlCommand = cnMyCon.CreateCommand
            cmdMyCmd.CommandText = sSQl
            cmdMyCmd.Connection = cnMyCon
            cmdMyCmd.ExecuteNonQuery()
            If cnMyCon.State <> ConnectionState.Closed Then
                cnMyCon.Close()
            End If
            Return True
        Catch ex As Exception
            If cnMyCon.State <> ConnectionState.Closed Then cnMyCon.Close()
            iErr = ex.ToString()
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Effettua la Delete  di una o piu  righe su tabella Tbl_DocenteOrari 
    ''' </summary>
    ''' <param name="IDIN">lista di id da eliminare separati da virgola</param>
    Public Function _DeleteRowById_IN(IDIN As String, ByRef iErr As String) As Boolean

        ' Only the opening parenthesis of the IN list is written here. The placeholders and the
        ' closing parenthesis are added once the command exists, because the parameters must be
        ' attached to that command.
        Dim sSQl As String = " Delete From Tbl_DocenteOrari " _
                           & " Where ID in ( "

        Dim cnMyCon As New SqlConnection
        Try
            Dim stringaDiconnessione As String
            stringaDiconnessione = _StringheDiConnessione.StringaDati
            cnMyCon.ConnectionString = stringaDiconnessione
            Try
                If cnMyCon.State = ConnectionState.Closed Then
                    cnMyCon.Open()
                End If
            Catch ex As Exception
                iErr = "Attenzione !!!" _
                & vbCrLf & " Non risulta esserci connessione con il Server" _
                & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmdMyCmd As SqlCommand = cnMyCon.CreateCommand
            ' Each comma-separated id becomes its own parameter, so "3, 7" gives " Where ID in (
            ' @ID0,@ID1)". A non-numeric item throws ArgumentException, which the Catch turns into
            ' False. A blank list produces "in ( )", which the server rejects, so the result is
            ' also False.
            cmdMyCmd.CommandText = sSQl & ParametriLista(cmdMyCmd, IDIN, "ID", True) & ")"
            cmdMyCmd.Connection = cnMyCon
            cmdMyCmd.ExecuteNonQuery()
            If cnMyCon.State <> ConnectionState.Closed Then
                cnMyCon.Close()
            End If
            Return True
        Catch ex As Exception
            If cnMyCon.State <> ConnectionState.Closed Then cnMyCon.Close()
            iErr = ex.ToString()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Effettua la Delete  di una o piu  righe su tabella Tbl_DocenteOrari 
    ''' </summary>
    ''' <param name="iCodiceFiscale">lista di CodFis da eliminare separati da virgola</param>
    Public Function _DeleteRowBy_CodFisDocente_IN(iCodiceFiscale As String, ByRef iErr As String) As Boolean

        Dim sSQl As String = " Delete From Tbl_DocenteOrari " _
                           & " Where CodFis in ("

        Dim cnMyCon As New SqlConnection
        Try
            Dim stringaDiconnessione As String
            stringaDiconnessione = _StringheDiConnessione.StringaDati
            cnMyCon.ConnectionString = stringaDiconnessione
            Try
                If cnMyCon.State = ConnectionState.Closed Then
                    cnMyCon.Open()
                End If
            Catch ex As Exception
                iErr = "Attenzione !!!" _
                & vbCrLf & " Non risulta esserci connessione con il Server" _
                & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmdMyCmd As SqlCommand = cnMyCon.CreateCommand
            ' Items may be written with or without quotes, so "'AAA', BBB" and "AAA,BBB" both bind
            ' @CodFis0 = AAA and @CodFis1 = BBB. Values are compared exactly as given, without
            ' uppercasing.
            cmdMyCmd.CommandText = sSQl & ParametriLista(cmdMyCmd, iCodiceFiscale, "CodFis", False) & ")"
            cmdMyCmd.Connection = cnMyCon
            cmdMyCmd.ExecuteNonQuery()
            If cnMyCon.State <> ConnectionState.Closed Then
                cnMyCon.Close()
            End If
            Return True
        Catch ex As Exception
            If cnMyCon.State <> ConnectionState.Closed Then cnMyCon.Close()
            iErr = ex.ToString()
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Effettua la Delete  di una o piu  righe su tabella Tbl_DocenteOrari 
    ''' </summary>
    ''' <param name="Dtinsert">lista di CodFis  da eliminare in una tabella temporanea </param>
    Public Function _DeleteRowBy_CodFisDocente_IN_TBLSWP(Dtinsert As System.Data.DataTable, ByRef iErr As String) As Boolean

        ' For large lists of fiscal codes, this method avoids one parameter per code. It loads the
        ' codes into a temporary swap table, deletes through a join, and then drops the table.
        Dim EseguiComando As New EseguiComando

        iErr = ""
        ' The table name is "SWP_" followed by the date and time to the second, read through two
        ' separate Now calls. Two calls in the same second produce the same name, so the second
        ' Create table fails and that call returns False.
        Dim TBLSWP As String = "SWP_" & Now.ToString("ddMMyyyy") & Now.ToString("HHmmss")
        Dim sSQl As String = "Create table " & TBLSWP & " (codice Varchar(100))"
        EseguiComando.EseguiScript(sSQl, iErr)
        ' If the table cannot be created, the method stops before inserting anything, and iErr
        ' holds the error.
        If Not String.IsNullOrEmpty(iErr) Then Return False
        iErr = ""
        ' Dbbind.InsertMassivo loads the rows of Dtinsert into the swap table. A failure is
        ' detected only through iErr.
        Dbbind.InsertMassivo(Dtinsert, TBLSWP, iErr)
        If Not String.IsNullOrEmpty(iErr) Then
            Dim ErrDrop As String = ""
            ' The drop error goes into a separate variable so that iErr keeps the message from the
            ' failed insert.
            EseguiComando.EseguiScript("Drop table " & TBLSWP, ErrDrop)
            Return False
        End If
        ' The join deletes every Tbl_DocenteOrari row whose CodFis equals a code in the swap
        ' table. A code that appears twice in the swap table causes no extra effect.
        sSQl = "delete T  from  Tbl_DocenteOrari T  inner join  " & TBLSWP & " S on T.CodFis=S.codice"
        Dim cnMyCon As New SqlConnection
        Try
            Dim stringaDiconnessione As String
            stringaDiconnessione = _StringheDiConnessione.StringaDati
            cnMyCon.ConnectionString = stringaDiconnessione
            Try
                If cnMyCon.State = ConnectionState.Closed Then
                    cnMyCon.Open()
                End If
            Catch ex As Exception
                iErr = "Attenzione !!!" _
                & vbCrLf & " Non risulta esserci connessione con il Server" _
                & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmdMyCmd As SqlCommand = cnMyCon.CreateCommand
            cmdMyCmd.CommandText = sSQl
            cmdMyCmd.Connection = cnMyCon
            ' The Finally block closes the connection and drops the swap table whether or not the
            ' delete throws. An exception then reaches the outer Catch, which replaces iErr with
            ' its text.
            Try
                cmdMyCmd.ExecuteNonQuery()
            Finally
                If cnMyCon.State <> ConnectionState.Closed Then
                    cnMyCon.Close()
                End If
                sSQl = "Drop table " & TBLSWP
                ' The drop writes into iErr, and the method still returns True on this path. A
                ' caller must therefore check iErr as well as the return value.
                EseguiComando.EseguiScript(sSQl, iErr)
            End Try

            Return True
        Catch ex As Exception
            If cnMyCon.State <> ConnectionState.Closed Then cnMyCon.Close()
            iErr = ex.ToString()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Effettua la Delete  righe su tabella Tbl_DocenteOrari 
    ''' </summary>
    ''' <param name="iCodiceFiscale">CodFis delle righe da eliminare </param>
    Public Function _DeleteRowBy_CodFis(iCodiceFiscale As String, ByRef iErr As String) As Boolean

        ' A single fiscal code, trimmed but not uppercased, removes every row that carries it.
        Dim sSQl As String = " Delete From Tbl_DocenteOrari " _
                           & " Where CodFis=@CodFis"

        Dim cnMyCon As New SqlConnection
        Try
            Dim stringaDiconnessione As String
            stringaDiconnessione = _StringheDiConnessione.StringaDati
            cnMyCon.ConnectionString = stringaDiconnessione
            Try
                If cnMyCon.State = ConnectionState.Closed Then
                    cnMyCon.Open()
                End If
            Catch ex As Exception
                iErr = "Attenzione !!!" _
                & vbCrLf & " Non risulta esserci connessione con il Server" _
                & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmdMyCmd As SqlCommand = cnMyCon.CreateCommand
            cmdMyCmd.CommandText = sSQl
            cmdMyCmd.Parameters.AddWithValue("@CodFis", iCodiceFiscale.Trim)
            cmdMyCmd.Connection = cnMyCon
            ' If no row has the code, the delete removes nothing and the function still returns
            ' True.
            cmdMyCmd.ExecuteNonQuery()
            If cnMyCon.State <> ConnectionState.Closed Then
                cnMyCon.Close()
            End If
            Return True
        Catch ex As Exception
            If cnMyCon.State <> ConnectionState.Closed Then cnMyCon.Close()
            iErr = ex.ToString()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The helper turns a comma-separated list into named parameters attached to cmd, and returns
    ''' the placeholder text for an IN clause. The list is split on commas before any quotes are
    ''' handled, so a quoted value that contains a comma becomes two items.
    ''' </summary>
    Private Shared Function ParametriLista(cmd As SqlCommand, iLista As String, iPrefisso As String, iNumerico As Boolean) As String
        Dim nomi As New System.Collections.Generic.List(Of String)
        For Each elemento As String In iLista.Split(","c)
            Dim valore As String = elemento.Trim
            ' Blank items are skipped, so "1,,2" or a trailing comma adds no empty parameter.
            If valore.Length = 0 Then Continue For
            ' Surrounding single quotes are removed and doubled inner quotes are restored, so
            ' 'AB''C' becomes AB'C. A lone quote is shorter than 2 characters and is kept as is.
            If valore.Length >= 2 AndAlso valore.StartsWith("'") AndAlso valore.EndsWith("'") Then
                valore = valore.Substring(1, valore.Length - 2).Replace("''", "'")
            End If
            ' Names come from the number of parameters already added, so skipped blanks leave no
            ' gaps: "1,,2" produces @ID0 and @ID1.
            Dim nome As String = "@" & iPrefisso & nomi.Count.ToString()
            If iNumerico Then
                Dim numero As Long
                ' In numeric mode "12" is bound as the Long 12. Items such as "1.5" or "x" throw
                ' ArgumentException with the item's text, and no statement is sent.
                If Not Long.TryParse(valore.Trim, numero) Then
                    Throw New ArgumentException("Valore non valido: " & valore)
                End If
                cmd.Parameters.AddWithValue(nome, numero)
            Else
                cmd.Parameters.AddWithValue(nome, valore)
            End If
            nomi.Add(nome)
        Next
        ' The result is the placeholders joined by commas, for example "@ID0,@ID1", or an empty
        ' string when no item survives.
        Return String.Join(",", nomi)
    End Function
End Class
End Namespace
