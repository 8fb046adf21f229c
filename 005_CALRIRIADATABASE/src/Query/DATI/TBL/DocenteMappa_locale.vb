Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Namespace Query.DATI.TBL
    ''' <summary>
    ''' Reads, inserts, updates and deletes rows of TBL_DOCENTEMAPPA_LOCALE, plus two joined reads
    ''' over TBL_DOCENTEMAPPA, SediScolastiche and TBL_DOCENTE, by building each SQL statement as
    ''' one string. Text values go in as quoted literals with single quotes doubled. The read
    ''' methods pass the finished string to Dbbind.PopolaDATI and return its DataTable, or Nothing
    ''' with iErr set if it throws. The write methods open their own SqlConnection from the shared
    ''' StringaDati connection string, run one ExecuteNonQuery and return True, or False with iErr
    ''' filled. No state is kept between calls, so the methods can be called in any order.
    ''' </summary>
    Public Class DocenteMappa_locale

#Region "Base Methods"
        'SELECT
        Public Function GetRecord(ByVal iClasse As TBL_DOCENTEMAPPA_LOCALE, iFlagLike As Boolean, ByRef iErr As String) As DataTable

            ' The query starts with "WHERE 1=1" so that each optional filter below can simply
            ' append " AND ..." without checking whether it is the first condition.
            Dim sql As String = "SELECT distinct [id],[Codice_Docenti],[CodScuole_Scuole],[CodSede_Scuole],Istituto," &
            "[CodiceGruppoMaterie],          " &
            "[Materia],[Classe],[Sezione],[TipoIstituto_Scuole],[CodiceSperim_Mappa],         " &
            "[CodiceSpecializ_Mappa],[Cod_Materie],[Disciplina],        [isScuolaPrincipale]," &
            "[IdUtente] ,[Utente] ,[DataIns] ,[DataMod],codfis_docenti " &
            "  FROM TBL_DOCENTEMAPPA_LOCALE " &
            " WHERE 1=1"


            ' Each filter is added only when its value is set: an Id of zero or less, or a blank
            ' code, leaves that column unfiltered. All three string fields must be non-Nothing,
            ' because Trim is called on them in the condition. Example: Id 5 and Codice_Docenti
            ' "AB" with the other codes blank give "... WHERE 1=1 AND id=5 AND
            ' Codice_Docenti='AB'".
            sql += IIf(iClasse.Id > 0, " AND id=" & iClasse.Id, "")
            ' Doubling single quotes keeps a value inside its SQL literal: X'Y becomes 'X''Y'.
            sql += IIf(iClasse.Codice_Docenti.Trim.Length > 0, " AND Codice_Docenti='" & iClasse.Codice_Docenti.Trim.Replace("'", "''") & "'", "")
            sql += IIf(iClasse.CodScuole_Scuole.Trim.Length > 0, " AND CodScuole_Scuole='" & iClasse.CodScuole_Scuole.Trim.Replace("'", "''") & "'", "")
            sql += IIf(iClasse.CodSede_Scuole.Trim.Length > 0, " AND CodSede_Scuole='" & iClasse.CodSede_Scuole.Trim.Replace("'", "''") & "'", "")
            Try
                ' iErr is passed ByRef, so PopolaDATI may set it itself. The catch below
                ' overwrites it only when the call throws, and then the caller gets Nothing
                ' instead of a table.
                Return DATABASE.Query.Application.Dbbind.PopolaDATI(sql, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Returns the school map of one teacher code, joined with the contact details of each
        ''' school site, reading TBL_DOCENTEMAPPA rather than the _LOCALE table.
        ''' </summary>
        Public Function GetMappaScuolaByDocente(ByVal icodiceDocente As String, ByRef iErr As String) As DataTable
            Dim sql As String = ""

            ' The teacher code is trimmed and uppercased before it is compared. The comma join
            ' matches each map row to SediScolastiche on CodSede, so a row whose CodSede_Scuole
            ' has no matching site is left out. Sorting isScuolaPrincipale DESC puts rows flagged
            ' 1 ahead of rows flagged 0, and then sorts by Istituto.
            sql = "SELECT   id , " &
                  "Codice_Docenti , " &
                  "         CodScuole_Scuole , CodSede_Scuole ,Istituto, " &
                  "CodiceGruppoMaterie , " &
                  "         Materia , Classe , Sezione , " &
                  "TipoIstituto_Scuole , " &
                  "CodiceSperim_Mappa , " &
                  "          CodiceSpecializ_Mappa , Cod_Materie , Disciplina , " &
                  "         isScuolaPrincipale , " &
                  "IdUtente  , Utente  , TBL_DOCENTEMAPPA.DataIns  , " &
                  "          TBL_DOCENTEMAPPA.DataMod , " &
                  "         SediScolastiche.Cap,SediScolastiche.idComune,SediScolastiche.idProvincia, " &
                  "        SediScolastiche.IdRegione,SediScolastiche.Telefono,SediScolastiche.Telefono2, " &
                  "        SediScolastiche.Fax, SediScolastiche.EmailIstituzionale " &
                  " FROM TBL_DOCENTEMAPPA,SediScolastiche " &
                  "WHERE SediScolastiche.CodSede=Tbl_DocenteMappa.CodSede_Scuole  " &
                  " AND Tbl_DocenteMappa.Codice_Docenti = '" & icodiceDocente.Trim.ToUpper.Replace("'", "''") & "'  " & " ORDER BY  isScuolaPrincipale DESC, Istituto"

            Try
                Return DATABASE.Query.Application.Dbbind.PopolaDATI(sql, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Returns the full TBL_DOCENTE row of each teacher mapped in TBL_DOCENTEMAPPA to the given
        ''' site code. The comma join returns a teacher once for each matching map row at that site.
        ''' </summary>
        Public Function GetDocentiByCodiceSede(ByVal iCodiceSede As String, ByRef iErr As String) As DataTable
            Dim sql As String = ""
            ' The site code is not trimmed, so surrounding spaces become part of the compared
            ' value. Only its quotes are doubled.
            sql = "SELECT   TBL_DOCENTE.* " & _
                  "  FROM   TBL_DOCENTE,TBL_DOCENTEMAPPA " & _
                  "WHERE   TBL_DOCENTE.codice_Docente= Tbl_DocenteMappa.Codice_Docenti " & _
                  "   AND   Tbl_DocenteMappa.codSede_Scuole = '" & iCodiceSede.Replace("'", "''") & "'"

            Try
                Return DATABASE.Query.Application.Dbbind.PopolaDATI(sql, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function


        ''' <summary>
        ''' Builds a free-form SELECT over TBL_DOCENTEMAPPA_LOCALE from caller-supplied fragments,
        ''' which are inserted exactly as given.
        ''' </summary>
        Public Function GetParametrico(iCampi As String, iWhere As String, iGroupBy As String, iOrderBy As String, ByRef err As String) As DataTable

            ' WHERE is always written, so iWhere must hold a condition. If it is empty, the
            ' statement ends in "WHERE " and the server raises an error, which reaches the caller
            ' through err and a Nothing result.
            Dim sql As String = " SELECT " & iCampi & "   FROM  TBL_DOCENTEMAPPA_LOCALE  WHERE " & iWhere


            ' GROUP BY and ORDER BY are added only when their text is non-blank. Both arguments
            ' must be non-Nothing because Trim is called on them. Example: iGroupBy "" and
            ' iOrderBy "Istituto" give "... WHERE <iWhere> Order By Istituto".
            If iGroupBy.Trim.Length > 0 Then
                sql += " Group By " & iGroupBy
            End If


            If iOrderBy.Trim.Length > 0 Then
                sql += " Order By " & iOrderBy
            End If

            Try
                Return DATABASE.Query.Application.Dbbind.PopolaDATI(sql, err)

            Catch ex As Exception
                err = ex.Message.ToString
                Return Nothing
            End Try

        End Function

        'UPDATE
        Public Function _UpdateRowById(ByVal iClasse As TBL_DOCENTEMAPPA_LOCALE, ByRef iErr As String) As Boolean
            ' Rewrites every editable column of the row chosen by Id. Codice_Docenti and
            ' codfis_docenti are stored as trimmed, while the other text fields are also
            ' uppercased. Classe and IdUtente go in unquoted as numbers. The Boolean
            ' isScuolaPrincipale is written as 1 or 0. DataMod is set by the server through
            ' getdate(). If no row has that Id, nothing changes and the method still returns True.
            Dim SqlStr As String = " Update  TBL_DOCENTEMAPPA_LOCALE " _
                                        & "    Set  Codice_Docenti        ='" & iClasse.Codice_Docenti.Trim.Replace("'", "''") & "'" _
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
                                        & "        ,codfis_docenti='" & iClasse.codfis_docenti.Trim.Replace("'", "''") & "'" _
                                        & "        ,DataMod=getdate()" _
                                 & " Where id =" & iClasse.Id


            ' The connection is created outside the Try so that the outer Catch can still check
            ' its state and close it.
            Dim MyConnessione As New SqlClient.SqlConnection
            Try
                ' The connection string is read from the shared StringaDati setting each time, so
                ' a change to that setting applies to the next call.
                Dim StringaConnessione As String = DATABASE.PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                MyConnessione.ConnectionString = StringaConnessione
                Try
                    ' A failure to open is reported with a fixed "no connection to the server"
                    ' message instead of the exception text. This lets callers tell a connection
                    ' problem apart from a failing statement.
                    If MyConnessione.State = ConnectionState.Closed Then MyConnessione.Open()
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try
                Dim MyComm As SqlClient.SqlCommand = MyConnessione.CreateCommand
                MyComm.CommandText = SqlStr
                MyComm.Connection = MyConnessione
                ' Any SQL error thrown here goes to the outer Catch. There, iErr receives
                ' ex.ToString, which includes the stack trace, unlike the ex.Message used by the
                ' read methods.
                MyComm.ExecuteNonQuery()
                ' The connection is closed on the success path and again in the Catch. Both paths
                ' release it before the method returns.
                If MyConnessione.State <> ConnectionState.Closed Then MyConnessione.Close()
                Return True
            Catch ex As Exception
                If MyConnessione.State <> ConnectionState.Closed Then MyConnessione.Close()
                iErr = ex.ToString
                Return False
            End Try
        End Function
        'INSERT
        Public Function _InsertNewRow(ByVal iClasse As TBL_DOCENTEMAPPA_LOCALE, ByRef iErr As String) As Boolean
            ' Inserts one row without id, DataIns or DataMod, so those columns take whatever the
            ' table supplies. Unlike in the update, codfis_docenti is uppercased here, and
            ' Codice_Docenti is only trimmed. Example: isScuolaPrincipale True and IdUtente 12 put
            ' "...,1,12,..." into VALUES.
            Dim SqlStr As String = " INSERT INTO TBL_DOCENTEMAPPA_LOCALE " _
                                   & "([Codice_Docenti],[CodScuole_Scuole],[CodSede_Scuole],istituto,[CodiceGruppoMaterie], " _
                                   & "                                [Materia],[Classe],[Sezione],[TipoIstituto_Scuole],[CodiceSperim_Mappa], " _
                                   & "                              [CodiceSpecializ_Mappa],[Cod_Materie],[Disciplina],[isScuolaPrincipale],[IdUtente],[Utente],codfis_docenti) " _
                                   & " VALUES ('" & iClasse.Codice_Docenti.Trim.Replace("'", "''") & "','" & iClasse.CodScuole_Scuole.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.CodSede_Scuole.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.Istituto.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.CodiceGruppoMaterie.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.Materia.ToUpper.Trim.Replace("'", "''") & "'," & iClasse.Classe & ",'" & iClasse.Sezione.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.TipoIstituto_Scuole.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.CodiceSperim_Mappa.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.CodiceSpecializ_Mappa.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.Cod_Materie.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.Disciplina.ToUpper.Trim.Replace("'", "''") & "'," & IIf(iClasse.isScuolaPrincipale = True, 1, 0) & "," & iClasse.IdUtente & ",'" & iClasse.Utente.ToUpper.Trim.Replace("'", "''") & "','" & iClasse.codfis_docenti.ToUpper.Trim.Replace("'", "''") & "')"
            Dim MyConnessione As New SqlClient.SqlConnection
            Try
                Dim StringaConnessione As String = DATABASE.PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                MyConnessione.ConnectionString = StringaConnessione
                Try
                    If MyConnessione.State = ConnectionState.Closed Then MyConnessione.Open()
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try
                Dim MyComm As SqlClient.SqlCommand = MyConnessione.CreateCommand
                MyComm.CommandText = SqlStr
                MyComm.Connection = MyConnessione
                ' The affected-row count is ignored, so success means only that the statement ran
                ' without an exception.
                MyComm.ExecuteNonQuery()
                If MyConnessione.State <> ConnectionState.Closed Then MyConnessione.Close()
                Return True
            Catch ex As Exception
                If MyConnessione.State <> ConnectionState.Closed Then MyConnessione.Close()
                iErr = ex.ToString
                Return False
            End Try
        End Function
        'Delete FUNCTION
        Public Function _DeleteRowById(ByVal iClasse As TBL_DOCENTEMAPPA_LOCALE, ByRef iErr As String) As Boolean

            ' Deletes by Id. If no row has that Id, nothing is deleted and the method still
            ' returns True.
            Dim SqlStr As String = " Delete From TBL_DOCENTEMAPPA_LOCALE " _
                                 & " Where ID = " & iClasse.Id

            Dim MyConnessione As New SqlClient.SqlConnection
            Try
                Dim StringaConnessione As String = DATABASE.PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                MyConnessione.ConnectionString = StringaConnessione
                Try
                    If MyConnessione.State = ConnectionState.Closed Then MyConnessione.Open()
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try
                Dim MyComm As SqlClient.SqlCommand = MyConnessione.CreateCommand
                MyComm.CommandText = SqlStr
                MyComm.Connection = MyConnessione
                MyComm.ExecuteNonQuery()
                If MyConnessione.State <> ConnectionState.Closed Then MyConnessione.Close()
                Return True
            Catch ex As Exception
                If MyConnessione.State <> ConnectionState.Closed Then MyConnessione.Close()
                iErr = ex.ToString
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Deletes every row whose id is in a comma-separated list the caller passes in, inserted
        ''' unquoted.
        ''' </summary>
        Public Function _DeleteRowById_IN(ByVal IDIN As String, ByRef iErr As String) As Boolean

            ' Example: IDIN "3,7,9" produces "Where ID in ( 3,7,9)". An empty IDIN produces "in (
            ' )", which the server rejects, so the method returns False with the exception text.
            Dim SqlStr As String = " Delete From TBL_DOCENTEMAPPA_LOCALE " _
                                 & " Where ID in ( " & IDIN & ")"

            Dim MyConnessione As New SqlClient.SqlConnection
            Try
                Dim StringaConnessione As String = DATABASE.PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                MyConnessione.ConnectionString = StringaConnessione
                Try
                    If MyConnessione.State = ConnectionState.Closed Then MyConnessione.Open()
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try
                Dim MyComm As SqlClient.SqlCommand = MyConnessione.CreateCommand
                MyComm.CommandText = SqlStr
                MyComm.Connection = MyConnessione
                MyComm.ExecuteNonQuery()
                If MyConnessione.State <> ConnectionState.Closed Then MyConnessione.Close()
                Return True
            Catch ex As Exception
                If MyConnessione.State <> ConnectionState.Closed Then MyConnessione.Close()
                iErr = ex.ToString
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Deletes the rows of one fiscal code, optionally narrowed to a single site.
        ''' </summary>
        Public Function _DeleteRowBy_CodiceFiscale_E_CodScuola(iCodiceFiscale As String,
                                                                iCodScuola As String,
                                                                ByRef iErr As String) As Boolean

            ' The fiscal code is only trimmed, not uppercased, so it must match the stored case.
            ' The insert uppercases this column, while the update does not.
            Dim SqlStr As String = " Delete From TBL_DOCENTEMAPPA_LOCALE " _
                                 & " Where codfis_docenti = '" & iCodiceFiscale.Trim.Replace("'", "''") & "'"


            ' The second argument is compared with CodSede_Scuole, the site code, not with
            ' CodScuole_Scuole. If it is blank, every row with that fiscal code is deleted,
            ' whatever its site.
            If iCodScuola.Trim.Length > 0 Then
                SqlStr += "   And CodSede_Scuole='" & iCodScuola.Trim.Replace("'", "''") & "'"
            End If

            Dim MyConnessione As New SqlClient.SqlConnection
            Try
                Dim StringaConnessione As String = DATABASE.PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                MyConnessione.ConnectionString = StringaConnessione
                Try
                    If MyConnessione.State = ConnectionState.Closed Then MyConnessione.Open()
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try
                Dim MyComm As SqlClient.SqlCommand = MyConnessione.CreateCommand
                MyComm.CommandText = SqlStr
                MyComm.Connection = MyConnessione
                MyComm.ExecuteNonQuery()
                If MyConnessione.State <> ConnectionState.Closed Then MyConnessione.Close()
                Return True
            Catch ex As Exception
                If MyConnessione.State <> ConnectionState.Closed Then MyConnessione.Close()
                iErr = ex.ToString
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Deletes every row whose Codice_Docenti is in a caller-built list inserted unquoted.
        ''' </summary>
        Public Function _DeleteRowBy_CodiceDocente_IN(ByVal iCodiceDocente As String, ByRef iErr As String) As Boolean

            ' Because no quotes are added, each code must already be quoted, for example
            ' "'A1','B2'", giving "in ('A1','B2')". Bare text such as A1 would be read as a column
            ' name and fail.
            Dim SqlStr As String = " Delete From TBL_DOCENTEMAPPA_LOCALE " _
                                 & " Where Codice_DocentI in (" & iCodiceDocente & ")"

            Dim MyConnessione As New SqlClient.SqlConnection
            Try
                Dim StringaConnessione As String = DATABASE.PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                MyConnessione.ConnectionString = StringaConnessione
                Try
                    If MyConnessione.State = ConnectionState.Closed Then MyConnessione.Open()
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try
                Dim MyComm As SqlClient.SqlCommand = MyConnessione.CreateCommand
                MyComm.CommandText = SqlStr
                MyComm.Connection = MyConnessione
                MyComm.ExecuteNonQuery()
                If MyConnessione.State <> ConnectionState.Closed Then MyConnessione.Close()
                Return True
            Catch ex As Exception
                If MyConnessione.State <> ConnectionState.Closed Then MyConnessione.Close()
                iErr = ex.ToString
                Return False
            End Try

        End Function

#End Region
    End Class

End Namespace
