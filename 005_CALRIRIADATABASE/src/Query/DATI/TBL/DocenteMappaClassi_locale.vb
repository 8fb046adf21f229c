Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports System.Data.OleDb
Imports System.Data.SqlClient

Namespace Query.DATI.TBL
    ''' <summary>
    ''' Data access for table TBL_DOCENTEMAPPACLASSI_LOCALE. Reads go through
    ''' Query.Application.Dbbind.PopolaDATI. Each write method opens its own SqlConnection from
    ''' PublicVariabili.Connessione._StringheDiConnessione.StringaDati, runs one statement and
    ''' closes the connection again. Errors come back to the caller as text in a ByRef string,
    ''' alongside a Boolean or a Nothing result.
    ''' </summary>
    Public Class DocenteMappaClassi_locale
        ''' <summary>
        ''' Builds a SELECT whose base condition is WHERE 1=1, so each optional filter can simply be
        ''' appended as " AND ...". A filter is applied only when Id &gt; 0, or when Codice_Docenti
        ''' or CodSede_Scuole is non-blank after Trim. With none of them set, the whole table is
        ''' returned. The string properties are read before the Try, so they must not be Nothing; if
        ''' they are, the exception reaches the caller instead of iErr.
        ''' </summary>
        Public Function GetRecord(ByVal iClasse As TBL_DOCENTEMAPPACLASSI_LOCALE, iFlagLike As Boolean, ByRef iErr As String) As DataTable
            Dim wSql As String
            wSql = "SELECT [id]," &
                              "[Codice_Docenti]," &
                              "[Classe]," &
                              "[sezione]," &
                              "[CodiceSperim_Mappa]," &
                              "         [CodiceSpecializ_Mappa]," &
                              "[Cod_Materie]," &
                              "[Disciplina]," &
                              "[Idutente]," &
                              "        [Utente]," &
                              "[DataIns]," &
                              "[DataMod],isnull(CodSede_Scuole,'') CodSede_Scuole,codfis_docenti " &
                         " FROM TBL_DOCENTEMAPPACLASSI_LOCALE " &
                         " WHERE 1=1"
            ' IIf evaluates both branches, so every expression here runs even when the filter is
            ' skipped. Example: Id=0 and Codice_Docenti=" AB'C " gives " AND
            ' Codice_Docenti='AB''C'", with the quote doubled for the SQL literal.
            wSql += IIf(iClasse.Id > 0, " AND id=" & iClasse.Id, "")
            wSql += IIf(iClasse.Codice_Docenti.Trim.Length > 0, " AND Codice_Docenti='" & iClasse.Codice_Docenti.Trim.Replace("'", "''") & "'", "")
            wSql += IIf(iClasse.CodSede_Scuole.Trim.Length > 0, " AND CodSede_Scuole='" & iClasse.CodSede_Scuole.Trim.Replace("'", "''") & "'", "")
            Try
                ' Any exception from the data layer is turned into its Message in iErr and a
                ' Nothing result, so callers must check for Nothing before using the table.
                Return Query.Application.Dbbind.PopolaDATI(wSql, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' The caller supplies the column list, the condition and the optional grouping and
        ''' ordering as raw SQL text; none of it is trimmed or quote-escaped here. The WHERE keyword
        ''' is always written, so iWhere must hold a condition, such as 1=1 to take every row.
        ''' Example: iCampi "Classe, count(*)", iWhere "CodSede_Scuole='X'", iGroupBy "Classe" and a
        ''' blank iOrderBy give "SELECT Classe, count(*) FROM TBL_DOCENTEMAPPACLASSI_LOCALE WHERE
        ''' CodSede_Scuole='X' Group By Classe".
        ''' </summary>
        Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByRef err As String) As DataTable
            Dim wSql As String
            wSql = " SELECT " & iCampi & "" &
                   "   FROM  TBL_DOCENTEMAPPACLASSI_LOCALE " &
                   " WHERE " & iWhere
            ' Group By is appended before Order By because SQL requires that order; a blank value
            ' leaves its clause out entirely.
            If iGroupBy.Trim.Length > 0 Then
                wSql = wSql & " Group By " & iGroupBy
            End If
            If iOrderBy.Trim.Length > 0 Then
                wSql = wSql & " Order By " & iOrderBy
            End If
            Try

                Return Query.Application.Dbbind.PopolaDATI(wSql, err)

            Catch ex As Exception
                err = ex.Message.ToString
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Runs the stored procedure AggiungiCodSedeMappaClassi with no parameters. Only a failed
        ''' connection is turned into False plus a message. An error raised while the procedure runs
        ''' is not caught here: it propagates to the caller after the Finally has closed the
        ''' connection.
        ''' </summary>
        Public Function NormalizzaMappaClassiConCodSEde(ByRef iErrore As String) As Boolean
            Dim wStringaConnessione As String
            ' Asynchronous Processing=true is required by System.Data.SqlClient on the .NET
            ' Framework before BeginExecuteNonQuery may be used on this connection.
            wStringaConnessione = PublicVariabili.Connessione._StringheDiConnessione.StringaDati & ";Asynchronous Processing=true"
            Dim mDBconnessione As New SqlConnection
            mDBconnessione.ConnectionString = wStringaConnessione
            Try
                If mDBconnessione.State = ConnectionState.Closed Then mDBconnessione.Open()
            Catch
                ' The close below only matters if Open left the connection in a non-closed state.
                iErrore = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                If mDBconnessione.State <> ConnectionState.Closed Then mDBconnessione.Close()
                Return False
            End Try
            Dim mdbcommand As SqlCommand = mDBconnessione.CreateCommand
            mdbcommand.CommandText = "Exec AggiungiCodSedeMappaClassi "
            ' A CommandTimeout of 0 removes the time limit, so the procedure may run as long as it
            ' needs.
            mdbcommand.CommandTimeout = 0
            mdbcommand.Connection = mDBconnessione
            Try
                ' EndExecuteNonQuery is called straight after Begin, so it blocks until the
                ' procedure finishes; True is returned only after that wait.
                Dim AsyncRes As IAsyncResult = mdbcommand.BeginExecuteNonQuery()
                mdbcommand.EndExecuteNonQuery(AsyncRes)
            Finally
                If mDBconnessione.State <> ConnectionState.Closed Then mDBconnessione.Close()
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Overwrites every editable column of the row whose id equals iClasse.Id. Text values are
        ''' trimmed and have single quotes doubled; all except Codice_Docenti are also uppercased.
        ''' Classe and IdUtente are concatenated without quotes. DataMod is set on the server with
        ''' getdate(), and DataIns is left untouched. An Id that matches no row updates nothing and
        ''' still returns True. Example: Sezione " a'b " is written as 'A''B'.
        ''' </summary>
        Public Function _UpdateRowById(ByVal iClasse As TBL_DOCENTEMAPPACLASSI_LOCALE, ByRef iErr As String) As Boolean

            Dim wStr As String
            wStr = " Update  TBL_DOCENTEMAPPACLASSI_LOCALE " &
                       "    Set  Codice_Docenti        ='" & iClasse.Codice_Docenti.Trim.Replace("'", "''") & "'" &
                       "        ,Classe                =" & iClasse.Classe &
                       "        ,Sezione               ='" & iClasse.Sezione.ToUpper.Trim.Replace("'", "''") & "'" &
                       "        ,TipoIstituto_Scuole   ='" & iClasse.TipoIstituto_Scuole.ToUpper.Trim.Replace("'", "''") & "'" &
                       "        ,CodiceSperim_Mappa    ='" & iClasse.CodiceSperim_Mappa.ToUpper.Trim.Replace("'", "''") & "'" &
                       "        ,CodiceSpecializ_Mappa ='" & iClasse.CodiceSpecializ_Mappa.ToUpper.Trim.Replace("'", "''") & "'" &
                       "        ,Cod_Materie ='" & iClasse.Cod_Materie.ToUpper.Trim.Replace("'", "''") & "'" &
                       "        ,Disciplina ='" & iClasse.Disciplina.ToUpper.Trim.Replace("'", "''") & "'" &
                       "        ,IdUtente  =" & iClasse.IdUtente &
                       "        ,Utente  ='" & iClasse.Utente.ToUpper.Trim.Replace("'", "''") & "'" &
                       "        ,DataMod=getdate()" &
                       "        ,CodSede_Scuole='" & iClasse.CodSede_Scuole.ToUpper.Trim.Replace("'", "''") & "'" &
                       "        ,codfis_docenti='" & iClasse.codfis_docenti.ToUpper.Trim.Replace("'", "''") & "'" &
                       " Where id =" & iClasse.Id
            ' The outer Catch receives exceptions from ExecuteNonQuery after the inner Finally has
            ' closed the connection. It reports ex.ToString, not just the message.
            Try
                Dim wStringaConnessione As String
                wStringaConnessione = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim mDBconnessione As New SqlConnection
                mDBconnessione.ConnectionString = wStringaConnessione
                ' A failed Open yields a fixed Italian warning text in iErr instead of the
                ' exception detail.
                Try
                    If mDBconnessione.State = ConnectionState.Closed Then mDBconnessione.Open()
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim mdbcommand As SqlCommand = mDBconnessione.CreateCommand
                mdbcommand.CommandText = wStr
                mdbcommand.Connection = mDBconnessione
                Try
                    mdbcommand.ExecuteNonQuery()
                Finally
                    If mDBconnessione.State <> ConnectionState.Closed Then mDBconnessione.Close()
                End Try
                Return True

            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Adds one row. The column list and the VALUES list must stay in the same order, because
        ''' they are matched by position. id, DataIns and DataMod are not supplied, so their values
        ''' come from the table definition. Values get the same trim, uppercase and quote-doubling
        ''' as in _UpdateRowById, with Codice_Docenti again only trimmed. Example: Utente " rossi "
        ''' is stored as 'ROSSI'.
        ''' </summary>
        Public Function _InsertNewRow(ByVal iClasse As TBL_DOCENTEMAPPACLASSI_LOCALE, ByRef iErr As String) As Boolean

            Dim w_str As String
            w_str = " INSERT INTO TBL_DOCENTEMAPPACLASSI_LOCALE " &
                           "([Codice_Docenti],[Classe],[sezione],[TipoIstituto_Scuole],[CodiceSperim_Mappa], " &
                           "                                [CodiceSpecializ_Mappa],[Cod_Materie],[Disciplina],[Idutente],  " &
                             "                             [Utente],CodSede_Scuole,codfis_docenti) " &
                           " VALUES ('" & iClasse.Codice_Docenti.Trim.Replace("'", "''") & "'," _
                                    & iClasse.Classe & ",'" _
                                    & iClasse.Sezione.ToUpper.Trim.Replace("'", "''") & "','" _
                                    & iClasse.TipoIstituto_Scuole.ToUpper.Trim.Replace("'", "''") & "','" _
                                    & iClasse.CodiceSperim_Mappa.ToUpper.Trim.Replace("'", "''") & "','" _
                                    & iClasse.CodiceSpecializ_Mappa.ToUpper.Trim.Replace("'", "''") & "','" _
                                    & iClasse.Cod_Materie.ToUpper.Trim.Replace("'", "''") & "','" _
                                    & iClasse.Disciplina.ToUpper.Trim.Replace("'", "''") & "'," _
                                    & iClasse.IdUtente & ",'" _
                                    & iClasse.Utente.ToUpper.Trim.Replace("'", "''") & "','" _
                                    & iClasse.CodSede_Scuole.ToUpper.Trim.Replace("'", "''") & "','" _
                                    & iClasse.codfis_docenti.ToUpper.Trim.Replace("'", "''") & "'" & ")"
            Try
                Dim wStringaConnessione As String
                wStringaConnessione = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim mDBconnessione As New SqlConnection
                mDBconnessione.ConnectionString = wStringaConnessione
                Try
                    If mDBconnessione.State = ConnectionState.Closed Then mDBconnessione.Open()
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim mdbcommand As SqlCommand = mDBconnessione.CreateCommand
                mdbcommand.CommandText = w_str
                mdbcommand.Connection = mDBconnessione
                Try
                    mdbcommand.ExecuteNonQuery()
                Finally
                    If mDBconnessione.State <> ConnectionState.Closed Then mDBconnessione.Close()
                End Try

                ' True means only that ExecuteNonQuery raised no error; the new id is not read
                ' back.
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try

        End Function
        ''' <summary>
        ''' Deletes the single row with the given id. An Id of 0, or one that matches no row,
        ''' deletes nothing and still returns True.
        ''' </summary>
        Public Function _DeleteRowById(ByVal iClasse As TBL_DOCENTEMAPPACLASSI_LOCALE, ByRef iErr As String) As Boolean
            Dim wstr As String

            wstr = " Delete From TBL_DOCENTEMAPPACLASSI_LOCALE " &
                   " Where ID = " & iClasse.Id
            Try
                Dim wStringaConnessione As String
                wStringaConnessione = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim mDBconnessione As New SqlConnection
                mDBconnessione.ConnectionString = wStringaConnessione
                Try
                    If mDBconnessione.State = ConnectionState.Closed Then mDBconnessione.Open()
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim mdbcommand As SqlCommand = mDBconnessione.CreateCommand
                mdbcommand.CommandText = wstr
                mdbcommand.Connection = mDBconnessione
                Try
                    mdbcommand.ExecuteNonQuery()
                Finally
                    If mDBconnessione.State <> ConnectionState.Closed Then mDBconnessione.Close()
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' IDIN is inserted verbatim inside IN ( ), so it must be a ready-made comma-separated list
        ''' such as "3,7,12". An empty string produces "IN ( )", which the server rejects; that
        ''' error is caught and returned as False with the text in iErr.
        ''' </summary>
        Public Function _DeleteRowById_IN(ByVal IDIN As String, ByRef iErr As String) As Boolean
            Dim wstr As String

            wstr = " Delete From TBL_DOCENTEMAPPACLASSI_LOCALE " &
                   " Where ID in ( " & IDIN & ")"
            Try
                Dim wStringaConnessione As String
                wStringaConnessione = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim mDBconnessione As New SqlConnection
                mDBconnessione.ConnectionString = wStringaConnessione
                Try
                    If mDBconnessione.State = ConnectionState.Closed Then mDBconnessione.Open()
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim mdbcommand As SqlCommand = mDBconnessione.CreateCommand
                mdbcommand.CommandText = wstr
                mdbcommand.Connection = mDBconnessione
                Try
                    mdbcommand.ExecuteNonQuery()
                Finally
                    If mDBconnessione.State <> ConnectionState.Closed Then mDBconnessione.Close()
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Deletes every row for one codfis_docenti and CodSede_Scuole pair, so several rows can go
        ''' at once. The values are trimmed and quote-doubled but not uppercased, unlike the inserts
        ''' and updates. Matching the stored uppercase values therefore depends on the caller's
        ''' casing or on a case-insensitive column collation.
        ''' </summary>
        Public Function _DeleteRowBy_CodiceFiscale_E_CodScuola(ByVal iCodiceFiscale As String, ByVal iCodScuola As String, ByRef iErr As String) As Boolean
            Dim wstr As String
            wstr = " Delete From TBL_DOCENTEMAPPACLASSI_LOCALE " &
                   " Where codfis_docenti = '" & iCodiceFiscale.Trim.Replace("'", "''") & "'  " &
                   " And CodSede_Scuole='" & iCodScuola.Trim.Replace("'", "''") & "'"
            Try
                Dim wStringaConnessione As String
                wStringaConnessione = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim mDBconnessione As New SqlConnection
                mDBconnessione.ConnectionString = wStringaConnessione
                Try
                    If mDBconnessione.State = ConnectionState.Closed Then mDBconnessione.Open()
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim mdbcommand As SqlCommand = mDBconnessione.CreateCommand
                mdbcommand.CommandText = wstr
                mdbcommand.Connection = mDBconnessione
                Try
                    mdbcommand.ExecuteNonQuery()
                Finally
                    If mDBconnessione.State <> ConnectionState.Closed Then mDBconnessione.Close()
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' iCodiceDocenti is inserted verbatim inside IN (). Codice_Docenti is compared as text
        ''' elsewhere in this class, so each item must already be quoted and escaped, for example
        ''' "'A1','B2'". Every row of each listed teacher is removed.
        ''' </summary>
        Public Function _DeleteRowBy_CodiceDocente_IN(ByVal iCodiceDocenti As String, ByRef iErr As String) As Boolean
            Dim wstr As String
            wstr = " Delete From TBL_DOCENTEMAPPACLASSI_LOCALE " &
                   " Where Codice_Docenti in (" & iCodiceDocenti & ")"
            Try
                Dim wStringaConnessione As String
                wStringaConnessione = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim mDBconnessione As New SqlConnection
                mDBconnessione.ConnectionString = wStringaConnessione
                Try
                    If mDBconnessione.State = ConnectionState.Closed Then mDBconnessione.Open()
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim mdbcommand As SqlCommand = mDBconnessione.CreateCommand
                mdbcommand.CommandText = wstr
                mdbcommand.Connection = mDBconnessione
                Try
                    mdbcommand.ExecuteNonQuery()
                Finally
                    If mDBconnessione.State <> ConnectionState.Closed Then mDBconnessione.Close()
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try
        End Function
    End Class
End Namespace
