Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Mapping.OVH
Imports CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL


Namespace Query.GALTADEX_OVH.GALTADEX.TBL
    ''' <summary>
    ''' Every method builds one SQL statement on GALTADEX_TBL_DOCENTEMAPPA, sometimes joined to
    ''' other tables. Reads go through Dbbind.PopolaOVH and return a DataTable, or Nothing on an
    ''' exception. Writes open their own SqlConnection from Dbbind.GetStringaConnessioneOVH and
    ''' return True or False. iAnnoSociale and iFlagTest are handed unchanged to those Dbbind calls.
    ''' Errors come back through the ByRef error string.
    ''' </summary>
    Public Class DocenteMappa
        ''' <summary>
        ''' Builds a query from up to three optional filters joined by AND: Id when above 0, and the
        ''' trimmed Codice_Docenti and CodScuole_Scuole when not empty. For example, Id=0,
        ''' Codice_Docenti=" AB " and CodScuole_Scuole="" give "WHERE 1=1 AND Codice_Docenti='AB'".
        ''' When no filter is set, every row comes back. Both string properties must not be Nothing,
        ''' because Trim runs before the Try and its exception would reach the caller.
        ''' </summary>
        Public Function GetRecord(ByVal iClasse As TBL_DOCENTEMAPPA, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
            ' "WHERE 1=1" is always true, so each optional filter below can simply append " AND
            ' ..." whether or not an earlier one was added.
            Dim strSQL As String = "SELECT " _
            + " [id],[Codice_Docenti],codfis_docenti," _
            + "[CodScuole_Scuole],[CodSede_Scuole],Istituto,[CodiceGruppoMaterie]," _
            + "          [Materia],[Classe],[Sezione],[TipoIstituto_Scuole],[CodiceSperim_Mappa]," _
                        + "         [CodiceSpecializ_Mappa],[Cod_Materie],[Disciplina], " _
            + "        [isScuolaPrincipale],[IdUtente] ,[Utente] ,[DataIns] ,[DataMod] " _
            + "  FROM GALTADEX_TBL_DOCENTEMAPPA " _
            + " WHERE 1=1"

            ' IIf evaluates both branches, but here both are plain string building, so that has no
            ' effect beyond returning the chosen text.
            strSQL += IIf(iClasse.Id > 0, " AND id=" & iClasse.Id, "")
            ' Single quotes are doubled so the value stays one SQL literal; O'NEIL becomes
            ' 'O''NEIL'.
            strSQL += IIf(iClasse.Codice_Docenti.Trim.Length > 0, " AND Codice_Docenti='" & iClasse.Codice_Docenti.Trim.Replace("'", "''") & "'", "")

            strSQL += IIf(iClasse.CodScuole_Scuole.Trim.Length > 0, " AND CodScuole_Scuole='" & iClasse.CodScuole_Scuole.Trim.Replace("'", "''") & "'", "")

            ' Only an exception thrown out of PopolaOVH is caught here; it becomes Nothing plus
            ' the exception message in iErr.
            Try
                Return Dbbind.PopolaOVH(strSQL, iAnnoSociale, iFlagTest, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function


        ''' <summary>
        ''' Returns the mapping rows of one teacher, each extended with the contact and location
        ''' columns of the matching SediScolastiche row. The comma join makes this an inner join, so
        ''' a mapping row whose CodSede_Scuole has no seat is left out. The code is trimmed and
        ''' upper-cased before comparison. Rows are ordered so the principal school
        ''' (isScuolaPrincipale 1) comes before the others (0), and then by Istituto.
        ''' </summary>
        Public Function GetMappaScuolaByDocente(ByVal icodiceDocente As String,
                                           ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
            Dim strSQL As String = ""

            ' DataIns and DataMod carry the mapping table's name, so those two columns always come
            ' from GALTADEX_TBL_DOCENTEMAPPA in the join.
            strSQL = "SELECT " & _
                       "  id , Codice_Docenti ,codfis_docenti, " & _
                     "         CodScuole_Scuole , CodSede_Scuole ,Istituto, CodiceGruppoMaterie ," & _
                     "          Materia , Classe , Sezione , TipoIstituto_Scuole , CodiceSperim_Mappa ," & _
                     "           CodiceSpecializ_Mappa , Cod_Materie , Disciplina ," & _
                     "          isScuolaPrincipale , IdUtente  , Utente  , GALTADEX_TBL_DOCENTEMAPPA.DataIns  ," & _
                     "           GALTADEX_TBL_DOCENTEMAPPA.DataMod ," & _
                      "          SediScolastiche.Cap,SediScolastiche.idComune,SediScolastiche.idProvincia," & _
                        "         SediScolastiche.IdRegione,SediScolastiche.Telefono,SediScolastiche.Telefono2," & _
                        "         SediScolastiche.Fax, SediScolastiche.EmailIstituzionale " & _
                    " FROM GALTADEX_TBL_DOCENTEMAPPA,SediScolastiche" & _
                    " WHERE SediScolastiche.CodSede=GALTADEX_Tbl_DocenteMappa.CodSede_Scuole  " & _
                    " AND GALTADEX_Tbl_DocenteMappa.Codice_Docenti = '" & icodiceDocente.Trim.ToUpper.Replace("'", "''") & "'  " & _
                    " ORDER BY  isScuolaPrincipale DESC, Istituto"

            Try
                Return Dbbind.PopolaOVH(strSQL, iAnnoSociale, iFlagTest, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Returns every column of GALTADEX_TBL_DOCENTE for teachers that have a mapping row at the
        ''' given seat, joining Docente.codice_Docente to Codice_Docenti. There is no DISTINCT, so a
        ''' teacher with two mapping rows at the same seat appears twice. Unlike the other lookups,
        ''' iCodiceSede is not trimmed, so surrounding spaces become part of the compared value.
        ''' </summary>
        Public Function GetDocentiByCodiceSede(ByVal iCodiceSede As String, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
            Dim strSQL As String = ""

            strSQL = "SELECT   " &
                    "GALTADEX_TBL_DOCENTE.* " &
                    "  FROM " &
                    "  GALTADEX_TBL_DOCENTE,GALTADEX_Tbl_DocenteMappa" &
                    " WHERE " &
                    "  GALTADEX_TBL_DOCENTE.codice_Docente= GALTADEX_Tbl_DocenteMappa.Codice_Docenti  " &
                    "  AND   GALTADEX_Tbl_DocenteMappa.codSede_Scuole = '" & Replace(iCodiceSede, "'", "''") & "'"


            Try
                Return Dbbind.PopolaOVH(strSQL, iAnnoSociale, iFlagTest, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Assembles a query from caller-supplied fragments that are inserted as given. iWhere is
        ''' always placed after WHERE, so it must be a complete condition (for example "1=1").
        ''' iGroupBy and iOrderBy are added only when not blank and must not be Nothing, since Trim
        ''' runs before the Try. For example, iCampi="CodSede_Scuole, COUNT(*)", iWhere="1=1",
        ''' iGroupBy="CodSede_Scuole" and iOrderBy="" give "SELECT CodSede_Scuole, COUNT(*) FROM ...
        ''' WHERE 1=1 Group By CodSede_Scuole".
        ''' </summary>
        Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef err As String) As DataTable

            Dim strSQL As String = " SELECT " & iCampi &
                    "   FROM " &
                    " GALTADEX_TBL_DOCENTEMAPPA " _
                                + " WHERE " & iWhere
            If iGroupBy.Trim.Length > 0 Then
                strSQL = strSQL & " Group By " & iGroupBy
            End If
            If iOrderBy.Trim.Length > 0 Then
                strSQL = strSQL & " Order By " & iOrderBy
            End If
            Try
                Return Dbbind.PopolaOVH(strSQL, iAnnoSociale, iFlagTest, err)
            Catch ex As Exception
                err = ex.Message.ToString
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' iCodiceDocente goes between the parentheses of IN unchanged, so the caller supplies an
        ''' already quoted, comma-separated list such as 'A1','B2'. An empty string yields "in ()",
        ''' which SQL Server rejects as a syntax error.
        ''' </summary>
        Public Function GetRecordCodiciDocenti_IN(ByVal iCodiceDocente As String, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
            Dim strSQL As String = "SELECT " _
            + " [id],[Codice_Docenti],codfis_docenti," _
            + "[CodScuole_Scuole],[CodSede_Scuole],Istituto,[CodiceGruppoMaterie]," _
            + "          [Materia],[Classe],[Sezione],[TipoIstituto_Scuole],[CodiceSperim_Mappa]," _
                        + "         [CodiceSpecializ_Mappa],[Cod_Materie],[Disciplina], " _
            + "        [isScuolaPrincipale],[IdUtente] ,[Utente] ,[DataIns] ,[DataMod] " _
            + "  FROM GALTADEX_TBL_DOCENTEMAPPA " _
            + " WHERE Codice_Docenti in (" & iCodiceDocente & ")"
            Try
                Return Dbbind.PopolaOVH(strSQL, iAnnoSociale, iFlagTest, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Matches mapping rows against a list of fiscal codes held in a DataTable rather than in
        ''' SQL text. The steps are: create a uniquely named staging table with one codfis column,
        ''' load dtinsert into it through Dbbind.InsertMassivoOVH, inner join it on codfis_docenti,
        ''' then drop it. If a code appears twice in dtinsert, its matching mapping rows appear
        ''' twice in the result. If any step fails, the method returns Nothing.
        ''' </summary>
        Public Function GetRecordCodiciDocenti_bYTBL_SWP(dtinsert As DataTable, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
            Dim rstemp As DataTable

            Dim objcomandoscript As New EseguiComando

            iErr = ""
            ' The name is SWP_ followed by the date (ddMMyyyy), the time (HHmmss), an underscore
            ' and a GUID in "N" format (32 hex digits, no hyphens). The GUID keeps two calls in
            ' the same second from colliding, and leaves the name a plain identifier usable
            ' without brackets.
            Dim table_temp = "SWP_" & Now.ToString("ddMMyyyy") & Now.ToString("HHmmss") & "_" & Guid.NewGuid().ToString("N")
            Dim comando = "Create table " & table_temp & " (codfis Varchar(150))"
            objcomandoscript.EseguiScript_OVH(comando, iAnnoSociale, iFlagTest, iErr)
            ' If creation fails, the script's message is returned in iErr and there is nothing to
            ' drop yet.
            If Not String.IsNullOrEmpty(iErr) Then Return Nothing
            ' iErr is reset so the bulk insert's result is judged on its own.
            iErr = ""
            ' On a failed load the staging table is dropped with a separate ErrDrop, so iErr keeps
            ' the load's error and not the drop's.
            If Not CBool(Dbbind.InsertMassivoOVH(dtinsert, table_temp, iAnnoSociale, iFlagTest, iErr)) Then
                Dim ErrDrop As String = ""
                objcomandoscript.EseguiScript_OVH("Drop table " & table_temp, iAnnoSociale, iFlagTest, ErrDrop)
                Return Nothing
            End If
            ' Column order differs from GetRecord: codfis_docenti is last here.
            Dim strSQL As String = "SELECT " _
            + " [id],[Codice_Docenti],[CodScuole_Scuole],[CodSede_Scuole],Istituto,[CodiceGruppoMaterie]," _
            + "          [Materia],[Classe],[Sezione],[TipoIstituto_Scuole],[CodiceSperim_Mappa]," _
                        + "         [CodiceSpecializ_Mappa],[Cod_Materie],[Disciplina], " _
            + "        [isScuolaPrincipale],[IdUtente] ,[Utente] ,[DataIns] ,[DataMod],codfis_docenti " _
            + "  FROM GALTADEX_TBL_DOCENTEMAPPA inner join " & table_temp & "      " _
            + " on GALTADEX_TBL_DOCENTEMAPPA.codfis_docenti=" & table_temp & ".codfis"
            ' The Finally block runs after the Return value has been computed, on success and on
            ' exception alike. The staging table is therefore dropped once the read has finished,
            ' whatever its outcome.
            Try
                rstemp = Dbbind.PopolaOVH(strSQL, iAnnoSociale, iFlagTest, iErr)
                Return rstemp
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            Finally
                comando = "Drop table " & table_temp
                Dim ErrDrop As String = ""
                objcomandoscript.EseguiScript_OVH(comando, iAnnoSociale, iFlagTest, ErrDrop)
                ' A drop error is reported only when the read left iErr empty. A caller can
                ' therefore receive a filled DataTable together with a non-empty iErr.
                If String.IsNullOrEmpty(iErr) Then iErr = ErrDrop
            End Try
        End Function
        ''' <summary>
        ''' Overwrites every data column of the row whose id is iClasse.Id. Text values are trimmed
        ''' and upper-cased, except Codice_Docenti, which is only trimmed. Classe and IdUtente are
        ''' written as unquoted numbers, and isScuolaPrincipale as 1 or 0. DataMod takes the server
        ''' time from getdate(), and DataIns is left as it was. An Id that matches no row still
        ''' returns True, because the affected-row count is never read.
        ''' </summary>
        Public Function _UpdateRowById(ByVal iClasse As TBL_DOCENTEMAPPA, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As Boolean

            Dim strSQL As String = " Update  GALTADEX_TBL_DOCENTEMAPPA " _
                            & "    Set  Codice_Docenti        ='" & iClasse.Codice_Docenti.Trim.Replace("'", "''") & "'" _
                            & "        ,codfis_docenti      ='" & iClasse.codfis_docenti.ToUpper.Trim.Replace("'", "''") & "'" _
                            & "        ,CodScuole_Scuole      ='" & iClasse.CodScuole_Scuole.ToUpper.Trim.Replace("'", "''") & "'" _
                            & "        ,CodSede_Scuole        ='" & iClasse.CodSede_Scuole.ToUpper.Trim.Replace("'", "''") & "'" _
                            & "        ,istituto        ='" & iClasse.Istituto.ToUpper.Trim.Replace("'", "''") & "'" _
                            & "        ,CodiceGruppoMaterie   ='" & iClasse.CodiceGruppoMaterie.ToUpper.Trim.Replace("'", "''") & "'" _
                            & "        ,Materia               ='" & iClasse.Materia.ToUpper.Trim.Replace("'", "''") & "'" _
                            & "        ,Classe                =" & iClasse.Classe _
                            & "        ,Sezione               ='" & iClasse.Sezione.ToUpper.Trim.Replace("'", "''") & "'" _
                            & "        ,TipoIstituto_Scuole   ='" & iClasse.TipoIstituto_Scuole.ToUpper.Trim.Replace("'", "''") & "'" _
                            & "        ,CodiceSperim_Mappa    ='" & iClasse.CodiceSperim_Mappa.ToUpper.Trim.Replace("'", "''") & "'" _
            & "        ,CodiceSpecializ_Mappa ='" & iClasse.CodiceSpecializ_Mappa.ToUpper.Trim.Replace("'", "''") & "'" _
            & "        ,Cod_Materie ='" & iClasse.Cod_Materie.ToUpper.Trim.Replace("'", "''") & "'" _
            & "        ,Disciplina ='" & iClasse.Disciplina.ToUpper.Trim.Replace("'", "''") & "'" _
                            & "        ,isScuolaPrincipale= " & IIf(iClasse.isScuolaPrincipale = True, 1, 0) _
                             & "        ,IdUtente  =" & iClasse.IdUtente _
                             & "        ,Utente  ='" & iClasse.Utente.ToUpper.Trim.Replace("'", "''") & "'" _
                             & "        ,DataMod=getdate()" _
                            & " Where id =" & iClasse.Id
            ' Writes use a dedicated connection here instead of a Dbbind helper, so this method
            ' opens and closes it itself.
            Dim SQLConnection As New SqlClient.SqlConnection
            Try
                ' iErr is passed on, but it is not checked before the connection is used. A
                ' failure in this lookup surfaces later as a failed Open or as an exception.
                Dim SQLString As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
                SQLConnection.ConnectionString = SQLString

                ' Any failure to open the connection is replaced by a fixed message, and the
                ' original exception detail is dropped. The method then returns False.
                Try
                    If SQLConnection.State = ConnectionState.Closed Then
                        SQLConnection.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try
                Dim command As SqlClient.SqlCommand = SQLConnection.CreateCommand()
                command.CommandText = strSQL
                command.Connection = SQLConnection

                ' The number of affected rows is discarded, so True means only that the statement
                ' ran without an exception.
                command.ExecuteNonQuery()
                If SQLConnection.State <> ConnectionState.Closed Then
                    SQLConnection.Close()
                End If

                Return True

            Catch ex As Exception
                ' iErr receives ex.ToString, which includes the stack trace, whereas the read
                ' methods store only ex.Message.
                If SQLConnection.State <> ConnectionState.Closed Then SQLConnection.Close()
                iErr = ex.ToString
                Return False
            End Try

        End Function
        ''' <summary>
        ''' Inserts one row using the same normalisation as _UpdateRowById: text fields are trimmed
        ''' and upper-cased, except Codice_Docenti, which is only trimmed. id, DataIns and DataMod
        ''' are not in the column list, so their values are whatever the table itself supplies. The
        ''' VALUES order must stay in step with the column list, since values are matched to columns
        ''' by position.
        ''' </summary>
        Public Function _InsertNewRow(ByVal iClasse As TBL_DOCENTEMAPPA, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As Boolean

            Dim strSQL As String = " INSERT INTO GALTADEX_TBL_DOCENTEMAPPA " _
                            & " ([Codice_Docenti],codfis_docenti,[CodScuole_Scuole],[CodSede_Scuole],istituto,[CodiceGruppoMaterie], " _
                                & "                                [Materia],[Classe],[Sezione],[TipoIstituto_Scuole],[CodiceSperim_Mappa], " _
                              & "                              [CodiceSpecializ_Mappa],[Cod_Materie],[Disciplina],[isScuolaPrincipale],[IdUtente],[Utente])  " _
                            & "VALUES ('" & iClasse.Codice_Docenti.Trim.Replace("'", "''") & "','" & iClasse.codfis_docenti.ToUpper.Trim.Replace("'", "''") _
                            & "','" & iClasse.CodScuole_Scuole.ToUpper.Trim.Replace("'", "''") _
                            & "','" & iClasse.CodSede_Scuole.ToUpper.Trim.Replace("'", "''") _
                            & "','" & iClasse.Istituto.ToUpper.Trim.Replace("'", "''") _
                            & "','" & iClasse.CodiceGruppoMaterie.ToUpper.Trim.Replace("'", "''") _
                            & "','" & iClasse.Materia.ToUpper.Trim.Replace("'", "''") _
                            & "'," & iClasse.Classe _
                            & ",'" & iClasse.Sezione.ToUpper.Trim.Replace("'", "''") _
                            & "','" & iClasse.TipoIstituto_Scuole.ToUpper.Trim.Replace("'", "''") _
                            & "','" & iClasse.CodiceSperim_Mappa.ToUpper.Trim.Replace("'", "''") _
                            & "','" & iClasse.CodiceSpecializ_Mappa.ToUpper.Trim.Replace("'", "''") _
                            & "','" & iClasse.Cod_Materie.ToUpper.Trim.Replace("'", "''") _
            & "','" & iClasse.Disciplina.ToUpper.Trim.Replace("'", "''") _
                                       & "'," & IIf(iClasse.isScuolaPrincipale = True, 1, 0) _
                            & "," & iClasse.IdUtente _
                            & ",'" & iClasse.Utente.ToUpper.Trim.Replace("'", "''") _
                   & "')"
            ' Same connection lifecycle as _UpdateRowById: it opens if closed, maps an open
            ' failure to a fixed message, and closes on both success and exception.
            Dim SQLConnection As New SqlClient.SqlConnection
            Try
                Dim SQLString As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
                SQLConnection.ConnectionString = SQLString

                Try
                    If SQLConnection.State = ConnectionState.Closed Then
                        SQLConnection.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try
                Dim command As SqlClient.SqlCommand = SQLConnection.CreateCommand()
                command.CommandText = strSQL
                command.Connection = SQLConnection

                command.ExecuteNonQuery()
                If SQLConnection.State <> ConnectionState.Closed Then
                    SQLConnection.Close()
                End If

                Return True

            Catch ex As Exception
                If SQLConnection.State <> ConnectionState.Closed Then SQLConnection.Close()
                iErr = ex.ToString
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Removes every mapping row of the listed teachers. As with GetRecordCodiciDocenti_IN,
        ''' iCodiceIn must be an already quoted, comma-separated list, and an empty string gives a
        ''' SQL syntax error that ends in False.
        ''' </summary>
        Public Function _DeleteRowByCodiceIn(ByVal iCodiceIn As String, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As Boolean
            Dim strSQL As String = " Delete From GALTADEX_TBL_DOCENTEMAPPA " _
                            + " Where CODICE_DOCENTI in (" & iCodiceIn & ")"
            Dim SQLConnection As New SqlClient.SqlConnection
            Try
                Dim SQLString As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
                SQLConnection.ConnectionString = SQLString

                Try
                    If SQLConnection.State = ConnectionState.Closed Then
                        SQLConnection.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try
                Dim command As SqlClient.SqlCommand = SQLConnection.CreateCommand()
                command.CommandText = strSQL
                command.Connection = SQLConnection

                command.ExecuteNonQuery()
                If SQLConnection.State <> ConnectionState.Closed Then
                    SQLConnection.Close()
                End If

                Return True

            Catch ex As Exception
                If SQLConnection.State <> ConnectionState.Closed Then SQLConnection.Close()
                iErr = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Deletes at most one row, by id. An Id of 0, or any id not present, deletes nothing and
        ''' still returns True.
        ''' </summary>
        Public Function _DeleteRowById(ByVal iClasse As TBL_DOCENTEMAPPA, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As Boolean
            Dim strSQL As String = " Delete From GALTADEX_TBL_DOCENTEMAPPA " _
                            + " Where ID = " & iClasse.Id
            Dim SQLConnection As New SqlClient.SqlConnection
            Try
                Dim SQLString As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
                SQLConnection.ConnectionString = SQLString

                Try
                    If SQLConnection.State = ConnectionState.Closed Then
                        SQLConnection.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try
                Dim command As SqlClient.SqlCommand = SQLConnection.CreateCommand()
                command.CommandText = strSQL
                command.Connection = SQLConnection

                command.ExecuteNonQuery()
                If SQLConnection.State <> ConnectionState.Closed Then
                    SQLConnection.Close()
                End If

                Return True

            Catch ex As Exception
                If SQLConnection.State <> ConnectionState.Closed Then SQLConnection.Close()
                iErr = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' IDIN is placed inside IN unchanged, so it should be a comma-separated list of numeric
        ''' ids such as "3,7,12".
        ''' </summary>
        Public Function _DeleteRowById_IN(ByVal IDIN As String, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As Boolean
            Dim strSQL As String = " Delete From GALTADEX_TBL_DOCENTEMAPPA " _
                            + " Where ID in ( " & IDIN & ")"
            Dim SQLConnection As New SqlClient.SqlConnection
            Try
                Dim SQLString As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
                SQLConnection.ConnectionString = SQLString

                Try
                    If SQLConnection.State = ConnectionState.Closed Then
                        SQLConnection.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try
                Dim command As SqlClient.SqlCommand = SQLConnection.CreateCommand()
                command.CommandText = strSQL
                command.Connection = SQLConnection

                command.ExecuteNonQuery()
                If SQLConnection.State <> ConnectionState.Closed Then
                    SQLConnection.Close()
                End If

                Return True

            Catch ex As Exception
                If SQLConnection.State <> ConnectionState.Closed Then SQLConnection.Close()
                iErr = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Deletes the rows for one fiscal code; when iCodScuola is not blank, only the rows whose
        ''' CodSede_Scuole equals it. With a blank iCodScuola, every row for that fiscal code is
        ''' removed, across all seats. Both values are trimmed but not upper-cased, while the insert
        ''' and update methods store codfis_docenti upper-cased. A lower-case argument therefore
        ''' matches only under a case-insensitive collation.
        ''' </summary>
        Public Function _DeleteRowBy_CodiceFiscale_E_CodSede(ByVal iCodiceFiscale As String, ByVal iCodScuola As String, iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As Boolean
            Dim strSQL As String = " Delete From GALTADEX_TBL_DOCENTEMAPPA " _
                            + " Where codfis_docenti = '" & iCodiceFiscale.Trim.Replace("'", "''") & "'"
            If iCodScuola.Trim.Length > 0 Then
                strSQL += "  And CodSede_Scuole='" & iCodScuola.Trim.Replace("'", "''") & "'"
            End If
            Dim SQLConnection As New SqlClient.SqlConnection
            Try
                Dim SQLString As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
                SQLConnection.ConnectionString = SQLString

                Try
                    If SQLConnection.State = ConnectionState.Closed Then
                        SQLConnection.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try
                Dim command As SqlClient.SqlCommand = SQLConnection.CreateCommand()
                command.CommandText = strSQL
                command.Connection = SQLConnection

                command.ExecuteNonQuery()
                If SQLConnection.State <> ConnectionState.Closed Then
                    SQLConnection.Close()
                End If

                Return True

            Catch ex As Exception
                If SQLConnection.State <> ConnectionState.Closed Then SQLConnection.Close()
                iErr = ex.ToString
                Return False
            End Try
        End Function
    End Class
End Namespace
