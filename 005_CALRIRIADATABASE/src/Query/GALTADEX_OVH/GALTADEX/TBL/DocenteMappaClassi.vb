Imports CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL
Imports System.Globalization

Namespace Query.GALTADEX_OVH.GALTADEX.TBL
''' <summary>
''' Reads and writes rows of GALTADEX_TBL_DOCENTEMAPPACLASSI by building SQL text. Reads go through
''' Dbbind.PopolaOVH, while writes open their own SqlConnection. Each method passes iAnnoSociale and
''' iFlagTest on to the Dbbind helpers, which use them to pick the database, and reports problems
''' through the ByRef error string.
''' </summary>
Public Class DocenteMappaClassi

    ''' <summary>
    ''' Both filters are optional. An Id above 0 adds an id match, and a non-blank trimmed
    ''' Codice_Docenti adds a code match. When neither is set, the whole table is returned.
    ''' Codice_Docenti must not be Nothing: IIf evaluates both branches, and .Trim runs before the
    ''' Try, so the exception would reach the caller rather than iErr.
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As TBL_DOCENTEMAPPACLASSI, _
                              ByVal iAnnoSociale As Integer, _
                              ByVal iFlagTest As Boolean, _
                              ByRef iErr As String) As DataTable
        ' The WHERE 1=1 lets every optional filter below be appended with a leading AND, whichever
        ' of them are present.
        Dim _sql As String = "SELECT [id],[Codice_Docenti],codfis_docenti,[Classe],[sezione],[CodiceSperim_Mappa], " & _
        "        [CodiceSpecializ_Mappa],[Cod_Materie],[Disciplina],[Idutente],        [Utente],[DataIns],[DataMod],CodSede_Scuole  FROM GALTADEX_TBL_DOCENTEMAPPACLASSI " & _
        " WHERE 1=1"

        _sql += IIf(iClasse.Id > 0, " AND id=" & iClasse.Id, "")
        ' Single quotes are doubled to keep the literal intact. For example, Id=5 and
        ' Codice_Docenti=" O'K " give " AND id=5 AND Codice_Docenti='O''K'".
        _sql += IIf(iClasse.Codice_Docenti.Trim.Length > 0, " AND Codice_Docenti='" & iClasse.Codice_Docenti.Trim.Replace("'", "''") & "'", "")

        Try
            ' Any exception thrown here comes back as its Message in iErr and a Nothing table.
            Return Query.Application.Dbbind.PopolaOVH(_sql, iAnnoSociale, iFlagTest, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' iCodiceDocentiIN goes verbatim inside IN (...), so the caller supplies an already quoted,
    ''' comma-separated list, for example "'A1','B2'". An empty string produces IN (), which SQL
    ''' Server does not accept.
    ''' </summary>
    Public Function GetRecordByCodiceDocenteIN(ByVal iCodiceDocentiIN As String, _
                               ByVal iAnnoSociale As Integer,
                              ByVal iFlagTest As Boolean, _
                              ByRef iErr As String) As DataTable
        Dim _sql As String = "SELECT [id],[Codice_Docenti],codfis_docenti,[Classe],[sezione],[CodiceSperim_Mappa], " & _
        "        [CodiceSpecializ_Mappa],[Cod_Materie],[Disciplina],[Idutente],        [Utente],[DataIns],[DataMod],CodSede_Scuole  FROM GALTADEX_TBL_DOCENTEMAPPACLASSI " & _
        " WHERE Codice_Docenti IN (" & iCodiceDocentiIN & ")"

        Try
            Return Query.Application.Dbbind.PopolaOVH(_sql, iAnnoSociale, iFlagTest, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Matches rows by fiscal code against every value in dtinsert, in four steps: create a scratch
    ''' table, bulk-load dtinsert into it, inner join on codfis_docenti, then drop the table. The
    ''' steps must run in that order. The table is dropped on every path after it was created.
    ''' Duplicate codes in dtinsert produce duplicate result rows because of the inner join. Here
    ''' codfis_docenti is the last column of the result, unlike in GetRecord.
    ''' </summary>
    Public Function GetRecordCodiciDocenti_bYTBL_SWP(ByVal dtinsert As DataTable, _
                               ByVal iAnnoSociale As Integer, _
                              ByVal iFlagTest As Boolean, _
                              ByRef iErr As String) As DataTable
        Dim Scritta As New Query.Application.EseguiComando
        iErr = ""

        ' The name is built from the current date and time plus a GUID in "N" format (32 hex
        ' digits, no hyphens). Concurrent calls in the same second therefore still get different
        ' table names.
        Dim Tabella_TEMP As String = "SWP_" & Now.ToString("ddMMyyyy") & Now.ToString("HHmmss") & "_" & Guid.NewGuid().ToString("N")
        ' The table has a single Varchar(150) column named codfis, which the join below reads.
        Dim _SQL As String = "Create table " & Tabella_TEMP & " (codfis Varchar(150))"
        Scritta.EseguiScript_OVH(_SQL, iAnnoSociale, iFlagTest, iErr)
        ' If the table could not be created, there is nothing to drop, so the method returns at
        ' once with the creation error.
        If Not String.IsNullOrEmpty(iErr) Then Return Nothing

        iErr = ""
        ' When the bulk insert fails, the drop error goes into a separate variable, so iErr keeps
        ' the insert's message.
        If Not CBool(Query.Application.Dbbind.InsertMassivoOVH(dtinsert, Tabella_TEMP, iAnnoSociale, iFlagTest, iErr)) Then
            Dim ErrDrop As String = ""
            Scritta.EseguiScript_OVH("Drop table " & Tabella_TEMP, iAnnoSociale, iFlagTest, ErrDrop)
            Return Nothing
        End If

        ' Unlike GetRecord, this SELECT includes no WHERE clause. Only the join against the
        ' scratch table limits the rows.
        Dim _sql2 As String = "SELECT [id],[Codice_Docenti],[Classe],[sezione],[CodiceSperim_Mappa], " & _
        "        [CodiceSpecializ_Mappa],[Cod_Materie],[Disciplina],[Idutente],        [Utente],[DataIns],[DataMod],CodSede_Scuole,codfis_docenti " & _
        " FROM GALTADEX_TBL_DOCENTEMAPPACLASSI " & _
        "       inner join " & Tabella_TEMP & _
        "       on GALTADEX_TBL_DOCENTEMAPPACLASSI.codfis_docenti=" & Tabella_TEMP & ".codfis"

        ' The Finally block runs after the Return value has been computed, so the scratch table is
        ' dropped both after a successful read and after an exception.
        Try
            Return Query.Application.Dbbind.PopolaOVH(_sql2, iAnnoSociale, iFlagTest, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        Finally
            _SQL = "Drop table " & Tabella_TEMP
            Dim ErrDrop As String = ""
            Scritta.EseguiScript_OVH(_SQL, iAnnoSociale, iFlagTest, ErrDrop)
            ' A drop error is copied into iErr only if no earlier error was recorded. A caller can
            ' therefore receive a filled table together with a non-empty iErr that describes only
            ' the cleanup.
            If String.IsNullOrEmpty(iErr) Then iErr = ErrDrop
        End Try
    End Function

    ''' <summary>
    ''' All four fragments are raw SQL supplied by the caller. iWhere is required, because an empty
    ''' one leaves a bare WHERE. iGroupBy and iOrderBy must not be Nothing because of .Trim. For
    ''' example, iCampi "Classe, COUNT(*)", iWhere "1=1", iGroupBy "Classe" and an empty iOrderBy
    ''' give "SELECT Classe, COUNT(*) FROM ... WHERE 1=1 Group By Classe".
    ''' </summary>
    Public Function GetParametrico(ByVal iCampi As String, _
                                   ByVal iWhere As String, _
                                   ByVal iGroupBy As String, _
                                   ByVal iOrderBy As String, _
                                   ByVal iAnnoSociale As Integer, _
                                   ByVal iFlagTest As Boolean, _
                                   ByRef err As String) As DataTable

        Dim _sql As String = " SELECT " & iCampi & _
            "   FROM  GALTADEX_TBL_DOCENTEMAPPACLASSI " & _
            " WHERE " & iWhere

        If iGroupBy.Trim.Length > 0 Then _sql &= " Group By " & iGroupBy
        If iOrderBy.Trim.Length > 0 Then _sql &= " Order By " & iOrderBy

        Try
            Return Query.Application.Dbbind.PopolaOVH(_sql, iAnnoSociale, iFlagTest, err)
        Catch ex As Exception
            err = ex.Message.ToString
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Overwrites every editable column of the row whose id equals iClasse.Id. Strings are trimmed
    ''' and, except Codice_Docenti and codfis_docenti, upper-cased. DataMod is set by the server's
    ''' getdate(), and DataIns is left as it was. The affected-row count is ignored, so an id that
    ''' matches nothing still returns True.
    ''' </summary>
    Public Function _UpdateRowById(ByVal iClasse As TBL_DOCENTEMAPPACLASSI, _
                                   ByVal iAnnoSociale As Integer, _
                                   ByVal iFlagTest As Boolean, _
                                   ByRef iErr As String) As Boolean

        'Creo il comando SQL 

        Dim _sql As String = " Update  GALTADEX_TBL_DOCENTEMAPPACLASSI " & _
      "    Set  Codice_Docenti        ='" & iClasse.Codice_Docenti.Trim.Replace("'", "''") & "'" & _
      "        ,codfis_docenti                ='" & iClasse.codfis_docenti.Trim.Replace("'", "''") & "'" & _
      "        ,Classe                =" & iClasse.Classe & "" & _
      "        ,Sezione               ='" & iClasse.Sezione.ToUpper.Trim.Replace("'", "''") & "'" & _
      "        ,TipoIstituto_Scuole   ='" & iClasse.TipoIstituto_Scuole.ToUpper.Trim.Replace("'", "''") & "'" & _
      "        ,CodiceSperim_Mappa    ='" & iClasse.CodiceSperim_Mappa.ToUpper.Trim.Replace("'", "''") & "'" & _
      "        ,CodiceSpecializ_Mappa ='" & iClasse.CodiceSpecializ_Mappa.ToUpper.Trim.Replace("'", "''") & "'" & _
      "        ,Cod_Materie ='" & iClasse.Cod_Materie.ToUpper.Trim.Replace("'", "''") & "'" & _
      "        ,Disciplina ='" & iClasse.Disciplina.ToUpper.Trim.Replace("'", "''") & "'" & _
      "        ,IdUtente  =" & iClasse.IdUtente & "" & _
      "        ,Utente  ='" & iClasse.Utente.ToUpper.Trim.Replace("'", "''") & "'" & _
      "        ,DataMod=getdate()" & _
        "        ,CodSede_Scuole  ='" & iClasse.CodSede_Scuole.ToUpper.Trim.Replace("'", "''") & "'" & _
      " Where id =" & iClasse.Id

        ' Every write method shares this pattern. It gets the connection string (which may also
        ' set iErr) and opens the connection. A failure to open is replaced by a fixed message and
        ' False. Otherwise the method runs the statement, closes, and returns True.
        Dim objConn As New System.Data.SqlClient.SqlConnection
        Try
            Dim StrConn As String
            StrConn = Query.Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
            objConn.ConnectionString = StrConn
            Try
                ' The inner Catch discards the original exception, so the caller only sees the
                ' fixed "no connection" message.
                If objConn.State = ConnectionState.Closed Then objConn.Open()
            Catch
                iErr = "Attenzione !!!" & vbNewLine & " Non risulta esserci connessione con il Server" & vbNewLine & "Impossibile continuare "
                Return False
            End Try
            Dim objCmd As SqlClient.SqlCommand = objConn.CreateCommand()
            objCmd.CommandText = _sql
            objCmd.Connection = objConn
            'Eseguo il comando SQL
            objCmd.ExecuteNonQuery()

            'Chiudo la connessione
            If objConn.State <> ConnectionState.Closed Then objConn.Close()
            ' True means only that ExecuteNonQuery did not throw, not that a row changed.
            Return True

        Catch ex As Exception
            ' The connection is closed here so that a failing statement does not leave it open.
            ' iErr then receives ex.ToString, which carries more detail than the Message stored by
            ' the read methods.
            If objConn.State <> ConnectionState.Closed Then objConn.Close()
            iErr = ex.ToString
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Inserts one row from iClasse. id, DataIns and DataMod are not in the column list, so their
    ''' values come from the table definition. The new id is not returned. Here codfis_docenti is
    ''' upper-cased, while _UpdateRowById keeps its case. Codice_Docenti keeps its case in both
    ''' methods.
    ''' </summary>
    Public Function _InsertNewRow(ByVal iClasse As TBL_DOCENTEMAPPACLASSI, _
                                   ByVal iAnnoSociale As Integer, _
                                   ByVal iFlagTest As Boolean, _
                                   ByRef iErr As String) As Boolean

        ''Creo il comando SQL per inserire un nuovo record della tabella
        Dim _sql As String = " INSERT INTO GALTADEX_TBL_DOCENTEMAPPACLASSI" & _
                             " ([Codice_Docenti],codfis_docenti,[Classe],[sezione],TipoIstituto_Scuole,[CodiceSperim_Mappa], " & _
                             "                                [CodiceSpecializ_Mappa],[Cod_Materie]," & _
                             "[Disciplina],[Idutente],                               [Utente],CodSede_Scuole)" & _
                             " VALUES ('" & iClasse.Codice_Docenti.Trim.Replace("'", "''") & "','" & iClasse.codfis_docenti.ToUpper.Trim.Replace("'", "''") & "'," & iClasse.Classe & ",'" & iClasse.Sezione.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.TipoIstituto_Scuole.ToUpper.Trim.Replace("'", "''") & "','" & _
                             iClasse.CodiceSperim_Mappa.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.CodiceSpecializ_Mappa.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.Cod_Materie.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.Disciplina.ToUpper.Trim.Replace("'", "''") & "'," & iClasse.IdUtente & ",'" & iClasse.Utente.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.CodSede_Scuole.ToUpper.Trim.Replace("'", "''") & "')"

        ' This follows the same open, execute and close flow as _UpdateRowById, with the same
        ' results for connection failures and exceptions.
        Dim objConn As New System.Data.SqlClient.SqlConnection
        Try
            Dim StrConn As String
            StrConn = Query.Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
            objConn.ConnectionString = StrConn
            Try
                If objConn.State = ConnectionState.Closed Then objConn.Open()
            Catch
                iErr = "Attenzione !!!" & vbNewLine & " Non risulta esserci connessione con il Server" & vbNewLine & "Impossibile continuare "
                Return False
            End Try
            Dim objCmd As SqlClient.SqlCommand = objConn.CreateCommand()
            objCmd.CommandText = _sql
            objCmd.Connection = objConn
            'Eseguo il comando SQL
            objCmd.ExecuteNonQuery()

            'Chiudo la connessione
            If objConn.State <> ConnectionState.Closed Then objConn.Close()
            Return True

        Catch ex As Exception
            If objConn.State <> ConnectionState.Closed Then objConn.Close()
            iErr = ex.ToString
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Only iClasse.Id is used. If no row has that id, nothing is removed and the method still
    ''' returns True.
    ''' </summary>
    Public Function _DeleteRowById(ByVal iClasse As TBL_DOCENTEMAPPACLASSI, _
                                   ByVal iAnnoSociale As Integer, _
                                   ByVal iFlagTest As Boolean, _
                                   ByRef iErr As String) As Boolean

        ' Id is concatenated as a number, so no quoting is involved. For example, Id=42 gives
        ' "Where ID = 42".
        Dim _sql As String = " Delete From GALTADEX_TBL_DOCENTEMAPPACLASSI " & _
                             " Where ID = " & iClasse.Id

        Dim objConn As New System.Data.SqlClient.SqlConnection
        Try
            Dim StrConn As String
            StrConn = Query.Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
            objConn.ConnectionString = StrConn
            Try
                If objConn.State = ConnectionState.Closed Then objConn.Open()
            Catch
                iErr = "Attenzione !!!" & vbNewLine & " Non risulta esserci connessione con il Server" & vbNewLine & "Impossibile continuare "
                Return False
            End Try
            Dim objCmd As SqlClient.SqlCommand = objConn.CreateCommand()
            objCmd.CommandText = _sql
            objCmd.Connection = objConn
            'Eseguo il comando SQL
            objCmd.ExecuteNonQuery()

            'Chiudo la connessione
            If objConn.State <> ConnectionState.Closed Then objConn.Close()
            Return True

        Catch ex As Exception
            If objConn.State <> ConnectionState.Closed Then objConn.Close()
            iErr = ex.ToString
            Return False
        End Try


    End Function

    ''' <summary>
    ''' IDIN is placed verbatim in the IN list and must be comma-separated numeric ids, for example
    ''' "3,7,12", which gives "Where ID in ( 3,7,12)". An empty string leaves an empty list, and the
    ''' resulting error is returned through iErr with False.
    ''' </summary>
    Public Function _DeleteRowById_IN(ByVal IDIN As String, _
                                   ByVal iAnnoSociale As Integer, _
                                   ByVal iFlagTest As Boolean, _
                                   ByRef iErr As String) As Boolean

        Dim _sql As String = " Delete From GALTADEX_TBL_DOCENTEMAPPACLASSI " & _
                             " Where ID in ( " & IDIN & ")"

        Dim objConn As New System.Data.SqlClient.SqlConnection
        Try
            Dim StrConn As String
            StrConn = Query.Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
            objConn.ConnectionString = StrConn
            Try
                If objConn.State = ConnectionState.Closed Then objConn.Open()
            Catch
                iErr = "Attenzione !!!" & vbNewLine & " Non risulta esserci connessione con il Server" & vbNewLine & "Impossibile continuare "
                Return False
            End Try
            Dim objCmd As SqlClient.SqlCommand = objConn.CreateCommand()
            objCmd.CommandText = _sql
            objCmd.Connection = objConn
            'Eseguo il comando SQL
            objCmd.ExecuteNonQuery()

            'Chiudo la connessione
            If objConn.State <> ConnectionState.Closed Then objConn.Close()
            Return True

        Catch ex As Exception
            If objConn.State <> ConnectionState.Closed Then objConn.Close()
            iErr = ex.ToString
            Return False
        End Try


    End Function


    ''' <summary>
    ''' Removes every row with this teacher code, which may be many rows. The code is trimmed and
    ''' its quotes are doubled before the match.
    ''' </summary>
    Public Function _DeleteRowBy_SoloCodiceDocente(ByVal iCodiceDocenti As String, _
                                   ByVal iAnnoSociale As Integer, _
                                   ByVal iFlagTest As Boolean, _
                                   ByRef iErr As String) As Boolean

        Dim _sql As String = " Delete From GALTADEX_TBL_DOCENTEMAPPACLASSI " & _
                             " Where Codice_Docenti = '" & iCodiceDocenti.Trim.Replace("'", "''") & "'"

        Dim objConn As New System.Data.SqlClient.SqlConnection
        Try
            Dim StrConn As String
            StrConn = Query.Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
            objConn.ConnectionString = StrConn
            Try
                If objConn.State = ConnectionState.Closed Then objConn.Open()
            Catch
                iErr = "Attenzione !!!" & vbNewLine & " Non risulta esserci connessione con il Server" & vbNewLine & "Impossibile continuare "
                Return False
            End Try
            Dim objCmd As SqlClient.SqlCommand = objConn.CreateCommand()
            objCmd.CommandText = _sql
            objCmd.Connection = objConn
            'Eseguo il comando SQL
            objCmd.ExecuteNonQuery()

            'Chiudo la connessione
            If objConn.State <> ConnectionState.Closed Then objConn.Close()
            Return True

        Catch ex As Exception
            If objConn.State <> ConnectionState.Closed Then objConn.Close()
            iErr = ex.ToString
            Return False
        End Try


    End Function
    ''' <summary>
    ''' Removes the rows that match both the fiscal code and the school site code. The fiscal code
    ''' is trimmed, but iCodScuola only has its quotes doubled, so any leading spaces in it take
    ''' part in the comparison.
    ''' </summary>
    Public Function _DeleteRowBy_CodiceFiscaleECodScuola(ByVal iCodiceFiscale As String, _
                                                         ByVal iCodScuola As String, _
                                                         ByVal iAnnoSociale As Integer, _
                                                         ByVal iFlagTest As Boolean, _
                                                         ByRef iErr As String) As Boolean

        Dim _sql As String = " Delete From GALTADEX_TBL_DOCENTEMAPPACLASSI " & _
                             " Where codfis_docenti = '" & iCodiceFiscale.Trim.Replace("'", "''") & "' " & _
                             "  and CodSede_Scuole='" & Replace(iCodScuola, "'", "''") & "'"

        ' This follows the same open, execute and close flow as the other write methods. True is
        ' returned even when no row matched both codes.
        Dim objConn As New System.Data.SqlClient.SqlConnection
        Try
            Dim StrConn As String
            StrConn = Query.Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
            objConn.ConnectionString = StrConn
            Try
                If objConn.State = ConnectionState.Closed Then objConn.Open()
            Catch
                iErr = "Attenzione !!!" & vbNewLine & " Non risulta esserci connessione con il Server" & vbNewLine & "Impossibile continuare "
                Return False
            End Try
            Dim objCmd As SqlClient.SqlCommand = objConn.CreateCommand()
            objCmd.CommandText = _sql
            objCmd.Connection = objConn
            'Eseguo il comando SQL
            objCmd.ExecuteNonQuery()

            'Chiudo la connessione
            If objConn.State <> ConnectionState.Closed Then objConn.Close()
            Return True

        Catch ex As Exception
            If objConn.State <> ConnectionState.Closed Then objConn.Close()
            iErr = ex.ToString
            Return False
        End Try


    End Function

End Class
End Namespace
