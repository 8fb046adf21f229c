Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATABASE.Query.Application
Imports System.Data.SqlClient
Imports System.Globalization

Namespace Query.DATI.TBL
    ''' <summary>
    ''' Each method builds its SQL as one string by concatenating the caller's values, then runs it.
    ''' Reads hand the text to Dbbind.PopolaDATI and return its DataTable, or Nothing if it throws.
    ''' Writes open their own SqlConnection from
    ''' PublicVariabili.Connessione._StringheDiConnessione.StringaDati, run ExecuteNonQuery and
    ''' close the connection. Every method reports problems through the ByRef error string.
    ''' </summary>
    Public Class DocenteMappa

        ''' <summary>
        ''' Each filter is added only when its property is set: Id above 0, or a string that is not
        ''' blank after Trim. The string properties must not be Nothing, because .Trim is called on
        ''' them directly. For example, Id = 0 and Codice_Docenti = " AB12 " add only " AND
        ''' Codice_Docenti='AB12'".
        ''' </summary>
        Public Function GetRecord(ByVal iClasse As TBL_DOCENTEMAPPA, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
            ' WHERE 1=1 lets every optional filter start with AND. When no filter applies, the
            ' query returns all rows of the table, with duplicates removed by DISTINCT.
            Dim mySQL As String = "SELECT distinct [id],[Codice_Docenti],[CodScuole_Scuole],[CodSede_Scuole],Istituto," _
                                   & "[CodiceGruppoMaterie],          [Materia],[Classe],[Sezione],[TipoIstituto_Scuole],[CodiceSperim_Mappa], " _
                                 & "        [CodiceSpecializ_Mappa],[Cod_Materie],[Disciplina],        [isScuolaPrincipale],[IdUtente] ,[Utente] ,[DataIns] ,[DataMod],codfis_docenti " _
                                & "  FROM TBL_DOCENTEMAPPA " _
                               & " WHERE 1=1"
            ' IIf evaluates both branches before choosing, so the filter text on the left is
            ' always built, even when the empty string is the one kept.
            mySQL += IIf(iClasse.Id > 0, " AND id=" & iClasse.Id, "")
            ' Single quotes are doubled so a value stays inside its SQL literal: O'BRIEN becomes
            ' 'O''BRIEN'.
            mySQL += IIf(iClasse.Codice_Docenti.Trim.Length > 0, " AND Codice_Docenti='" & iClasse.Codice_Docenti.Trim.Replace("'", "''") & "'", "")
            mySQL += IIf(iClasse.CodScuole_Scuole.Trim.Length > 0, " AND CodScuole_Scuole='" & iClasse.CodScuole_Scuole.Trim.Replace("'", "''") & "'", "")
            mySQL += IIf(iClasse.CodSede_Scuole.Trim.Length > 0, " AND CodSede_Scuole='" & iClasse.CodSede_Scuole.Trim.Replace("'", "''") & "'", "")
            mySQL += IIf(iClasse.codfis_docenti.Trim.Length > 0, " AND codfis_docenti='" & iClasse.codfis_docenti.Trim.Replace("'", "''") & "'", "")
            ' If PopolaDATI throws, iErr gets only the exception message and the caller receives
            ' Nothing. Otherwise iErr is passed through for PopolaDATI to fill.
            Try
                Return Dbbind.PopolaDATI(mySQL, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' The teacher code is trimmed and uppercased before the comparison. The INNER JOIN drops
        ''' any mapping whose CodSede_Scuole has no SediScolastiche row with the same CodSede. Rows
        ''' come back with isScuolaPrincipale DESC, so the principal school (1) comes before the
        ''' others (0), then in Istituto order.
        ''' </summary>
        Public Function GetMappaScuolaByDocente(ByVal icodiceDocente As String, ByRef iErr As String) As DataTable

            Dim mysql As String = ""
            ' DataIns and DataMod are prefixed with TBL_DOCENTEMAPPA so the result holds the
            ' mapping row's own timestamps next to the school's contact columns.
            mysql = "SELECT   id , Codice_Docenti ," _
                       & "          CodScuole_Scuole , CodSede_Scuole ,Istituto, CodiceGruppoMaterie ," _
                       & "          Materia , Classe , Sezione , TipoIstituto_Scuole , CodiceSperim_Mappa , " _
                       & "          CodiceSpecializ_Mappa , Cod_Materie , Disciplina ," _
                       & "          isScuolaPrincipale , IdUtente  , Utente  , TBL_DOCENTEMAPPA.DataIns  , " _
                       & "          TBL_DOCENTEMAPPA.DataMod ," _
                       & "          SediScolastiche.Cap,SediScolastiche.idComune,SediScolastiche.idProvincia," _
                       & "         SediScolastiche.IdRegione,SediScolastiche.Telefono,SediScolastiche.Telefono2," _
                       & "         SediScolastiche.Fax, SediScolastiche.EmailIstituzionale " _
                       & "  FROM TBL_DOCENTEMAPPA INNER JOIN SediScolastiche  " _
                       & "     ON SediScolastiche.CodSede=Tbl_DocenteMappa.CodSede_Scuole " _
                       & "  WHERE Tbl_DocenteMappa.Codice_Docenti = '" & icodiceDocente.Trim.ToUpper.Replace("'", "''") & "'  " _
                       & " ORDER BY  isScuolaPrincipale DESC, Istituto"
            Try
                Return Dbbind.PopolaDATI(mysql, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' The comma join with the equality in WHERE works as an inner join. A teacher mapped to
        ''' the same sede by several rows appears once per row, because there is no DISTINCT.
        ''' If(iCodiceSede, "") turns Nothing into an empty string so Replace cannot fail; that
        ''' empty code then matches only rows whose codSede_Scuole is ''.
        ''' </summary>
        Public Function GetDocentiByCodiceSede(ByVal iCodiceSede As String, ByRef iErr As String) As DataTable

            Dim mysql As String = ""
            mysql = "SELECT   TBL_DOCENTE.* " _
                    & "  FROM " _
                    & "  TBL_DOCENTE,Tbl_DocenteMappa" _
                    & " WHERE " _
                    & "  TBL_DOCENTE.codice_Docente= Tbl_DocenteMappa.Codice_Docenti " _
                    & "   AND " _
                    & "  Tbl_DocenteMappa.codSede_Scuole = '" & If(iCodiceSede, "").Replace("'", "''") & "'"
            Try
                Return Dbbind.PopolaDATI(mysql, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Every argument is placed into the SQL as written, with no quoting, so each must already
        ''' be a valid SQL fragment. iWhere cannot be empty, because WHERE is always emitted; "1=1"
        ''' selects every row. iGroupBy and iOrderBy must not be Nothing, since Trim is called on
        ''' them; an empty string leaves out that clause.
        ''' </summary>
        Public Function GetParametrico(ByVal iCampi As String,
                                          ByVal iWhere As String,
                                          ByVal iGroupBy As String,
                                          ByVal iOrderBy As String,
                                          ByRef err As String) As DataTable
            Dim mySQL As String
            ' For example, iCampi "id", iWhere "Classe=3", iGroupBy "" and iOrderBy "id" give "
            ' SELECT id   FROM  TBL_DOCENTEMAPPA  WHERE Classe=3 Order By id".
            mySQL = " SELECT " & iCampi _
                       & "   FROM " & " TBL_DOCENTEMAPPA " _
                       & " WHERE " & iWhere
            If iGroupBy.Trim.Length > 0 Then
                mySQL += " Group By " & iGroupBy
            End If
            If iOrderBy.Trim.Length > 0 Then
                mySQL += " Order By " & iOrderBy
            End If
            Try
                Dim dt As DataTable = Dbbind.PopolaDATI(mySQL, err)
                Return dt
            Catch ex As Exception
                err = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Overwrites every editable column of the row with the matching id. Text values are
        ''' trimmed and most are uppercased; Codice_Docenti and codfis_docenti are only trimmed.
        ''' Classe and IdUtente are written unquoted, as numbers, and the Boolean isScuolaPrincipale
        ''' becomes 1 or 0. DataMod comes from the server clock through getdate(), and DataIns is
        ''' not touched.
        ''' </summary>
        Public Function _UpdateRowById(ByVal iClasse As TBL_DOCENTEMAPPA, ByRef iErr As String) As Boolean
            Dim SqlUPdate As String
            SqlUPdate = " Update " _
   & " TBL_DOCENTEMAPPA " _
      & "    Set " _
      & " Codice_Docenti        ='" & iClasse.Codice_Docenti.Trim.Replace("'", "''") & "'" _
      & "        ,CodScuole_Scuole      ='" & iClasse.CodScuole_Scuole.ToUpper.Trim.Replace("'", "''") & "'" _
      & "        ,CodSede_Scuole        ='" & iClasse.CodSede_Scuole.ToUpper.Trim.Replace("'", "''") & "'" _
      & "        ,istituto        ='" & iClasse.Istituto.ToUpper.Trim.Replace("'", "''") & "'" _
      & "        ,CodiceGruppoMaterie   ='" & iClasse.CodiceGruppoMaterie.ToUpper.Trim.Replace("'", "''") & "'" _
      & "        ,Materia               ='" & iClasse.Materia.ToUpper.Trim.Replace("'", "''") & "'" _
      & "        ,Classe                =" & iClasse.Classe & "" _
      & "        ,Sezione               ='" & iClasse.Sezione.ToUpper.Trim.Replace("'", "''") & "'" _
      & "        ,TipoIstituto_Scuole   ='" & iClasse.TipoIstituto_Scuole.ToUpper.Trim.Replace("'", "''") & "'" _
      & "        ,CodiceSperim_Mappa    ='" & iClasse.CodiceSperim_Mappa.ToUpper.Trim.Replace("'", "''") & "'" _
      & "        ,CodiceSpecializ_Mappa ='" & iClasse.CodiceSpecializ_Mappa.ToUpper.Trim.Replace("'", "''") & "'" _
      & "        ,Cod_Materie ='" & iClasse.Cod_Materie.ToUpper.Trim.Replace("'", "''") & "'" _
      & "        ,Disciplina ='" & iClasse.Disciplina.ToUpper.Trim.Replace("'", "''") & "'" _
      & "        ,isScuolaPrincipale= " & If(iClasse.isScuolaPrincipale, 1, 0) _
      & "        ,IdUtente  =" & iClasse.IdUtente _
      & "        ,Utente  ='" & iClasse.Utente.ToUpper.Trim.Replace("'", "''") & "'" _
      & "        ,codfis_docenti='" & iClasse.codfis_docenti.Trim.Replace("'", "''") & "'" _
      & "        ,DataMod=getdate()" _
      & " Where id =" & iClasse.Id

            ' The outer Try catches anything after the connection is opened, including a failing
            ' command. In that case iErr gets the full ex.ToString, with type and stack trace, not
            ' just the message.
            Try

                Dim stringaconnessione As String
                Dim Sqlconn As SqlConnection
                stringaconnessione = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Sqlconn = New SqlConnection With {.ConnectionString = stringaconnessione}
                ' If Open fails, the exception details are replaced by a fixed message saying
                ' there is no connection to the server, and the method returns False before any
                ' command runs.
                Try
                    If Sqlconn.State = ConnectionState.Closed Then
                        Sqlconn.Open()
                    End If
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf _
                        & " Non risulta esserci connessione con il Server" & vbCrLf _
                        & "Impossibile continuare "
                    Return False
                End Try
                Dim SqlCmd As SqlCommand = Sqlconn.CreateCommand
                SqlCmd.CommandText = SqlUPdate
                SqlCmd.Connection = Sqlconn
                ' Finally closes the connection whether ExecuteNonQuery succeeds or throws. An
                ' exception still moves on to the outer Catch after the close.
                Try
                    SqlCmd.ExecuteNonQuery()
                Finally
                    If Sqlconn.State <> ConnectionState.Closed Then Sqlconn.Close()
                End Try
                ' True means the statement ran without an exception. The affected-row count is not
                ' checked, so an id that matches no row also returns True.
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' id, DataIns and DataMod are not in the column list, so their values come from the table
        ''' definition. The 17 values must stay in the same order as the 17 columns listed. Unlike
        ''' the update, this uppercases codfis_docenti; Codice_Docenti is only trimmed.
        ''' </summary>
        Public Function _InsertNewRow(ByVal iClasse As TBL_DOCENTEMAPPA, ByRef iErr As String) As Boolean
            Dim SqlInsert As String
            SqlInsert = " INSERT INTO TBL_DOCENTEMAPPA " _
                      & "([Codice_Docenti],[CodScuole_Scuole],[CodSede_Scuole],istituto,[CodiceGruppoMaterie], " _
                                & "                                [Materia],[Classe],[Sezione],[TipoIstituto_Scuole],[CodiceSperim_Mappa], " _
                                & "                      [CodiceSpecializ_Mappa],[Cod_Materie],[Disciplina],[isScuolaPrincipale],[IdUtente],[Utente],codfis_docenti)" _
                      & "  VALUES " _
                      & "('" & iClasse.Codice_Docenti.Trim.Replace("'", "''") &
                        "','" & iClasse.CodScuole_Scuole.ToUpper.Trim.Replace("'", "''") &
                        "','" & iClasse.CodSede_Scuole.ToUpper.Trim.Replace("'", "''") &
                        "','" & iClasse.Istituto.ToUpper.Trim.Replace("'", "''") &
                        "','" & iClasse.CodiceGruppoMaterie.ToUpper.Trim.Replace("'", "''") &
                        "','" & iClasse.Materia.ToUpper.Trim.Replace("'", "''") &
                        "'," & iClasse.Classe &
                        ",'" & iClasse.Sezione.ToUpper.Trim.Replace("'", "''") &
                        "','" & iClasse.TipoIstituto_Scuole.ToUpper.Trim.Replace("'", "''") &
                        "','" & iClasse.CodiceSperim_Mappa.ToUpper.Trim.Replace("'", "''") &
                        "','" & iClasse.CodiceSpecializ_Mappa.ToUpper.Trim.Replace("'", "''") &
                        "','" & iClasse.Cod_Materie.ToUpper.Trim.Replace("'", "''") &
                        "','" & iClasse.Disciplina.ToUpper.Trim.Replace("'", "''") &
                        "'," & If(iClasse.isScuolaPrincipale, 1, 0) &
                        "," & iClasse.IdUtente &
                        ",'" & iClasse.Utente.ToUpper.Trim.Replace("'", "''") &
                        "','" & iClasse.codfis_docenti.ToUpper.Trim.Replace("'", "''") &
                      "')"
            ' This uses the same connection pattern as the update: an Open failure gives the fixed
            ' message and False, and a command failure gives ex.ToString and False.
            Try
                Dim stringaconnessione As String
                Dim Sqlconn As SqlConnection
                stringaconnessione = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Sqlconn = New SqlConnection With {.ConnectionString = stringaconnessione}
                Try
                    If Sqlconn.State = ConnectionState.Closed Then
                        Sqlconn.Open()
                    End If
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf _
                        & " Non risulta esserci connessione con il Server" & vbCrLf _
                        & "Impossibile continuare "
                    Return False
                End Try
                Dim SqlCmd As SqlCommand = Sqlconn.CreateCommand
                SqlCmd.CommandText = SqlInsert
                SqlCmd.Connection = Sqlconn
                Try
                    SqlCmd.ExecuteNonQuery()
                Finally
                    If Sqlconn.State <> ConnectionState.Closed Then Sqlconn.Close()
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Only iClasse.Id is read; every other property of the object is ignored. True is returned
        ''' even when no row has that id.
        ''' </summary>
        Public Function _DeleteRowById(ByVal iClasse As TBL_DOCENTEMAPPA, ByRef iErr As String) As Boolean
            Dim SqlDelete As String

            SqlDelete = " Delete From TBL_DOCENTEMAPPA " _
          & " Where ID = " & iClasse.Id

            Try
                Dim stringaconnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Dim Sqlconn As SqlConnection = New SqlConnection With {.ConnectionString = stringaconnessione}
                Try
                    If Sqlconn.State = ConnectionState.Closed Then
                        Sqlconn.Open()
                    End If
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf _
                        & " Non risulta esserci connessione con il Server" & vbCrLf _
                        & "Impossibile continuare "
                    Return False
                End Try
                Dim SqlCmd As SqlCommand = Sqlconn.CreateCommand
                SqlCmd.CommandText = SqlDelete
                SqlCmd.Connection = Sqlconn
                Try
                    SqlCmd.ExecuteNonQuery()
                Finally
                    If Sqlconn.State <> ConnectionState.Closed Then Sqlconn.Close()
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' IDIN is inserted as written, so it must be a comma-separated list of numbers. For
        ''' example, "4,7,9" gives "Where ID in ( 4,7,9)". An empty IDIN gives "in ( )", which SQL
        ''' Server rejects; that error is caught and the method returns False.
        ''' </summary>
        Public Function _DeleteRowById_IN(ByVal IDIN As String, ByRef iErr As String) As Boolean
            Dim SqlDelete As String

            SqlDelete = " Delete From TBL_DOCENTEMAPPA " _
          & " Where ID in ( " & IDIN & ")"

            Try
                Dim stringaconnessione As String
                Dim Sqlconn As SqlConnection
                stringaconnessione = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Sqlconn = New SqlConnection With {.ConnectionString = stringaconnessione}
                Try
                    If Sqlconn.State = ConnectionState.Closed Then
                        Sqlconn.Open()
                    End If
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf _
                        & " Non risulta esserci connessione con il Server" & vbCrLf _
                        & "Impossibile continuare "
                    Return False
                End Try
                Dim SqlCmd As SqlCommand = Sqlconn.CreateCommand
                SqlCmd.CommandText = SqlDelete
                SqlCmd.Connection = Sqlconn
                Try
                    SqlCmd.ExecuteNonQuery()
                Finally
                    If Sqlconn.State <> ConnectionState.Closed Then Sqlconn.Close()
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Removes a teacher's mappings, either at one sede or everywhere. The fiscal code takes
        ''' precedence over the teacher code. iCodScuola is compared with CodSede_Scuole, the sede
        ''' code, not with CodScuole_Scuole.
        ''' </summary>
        Public Function _DeleteRowBy_CodiceDocente_E_CodScuola(ByVal iCodiceDocente As String, ByVal iCodiceFiscale As String,
                                                               ByVal iCodScuola As String, ByRef iErr As String) As Boolean
            Dim SqlDelete As String

            SqlDelete = " Delete From TBL_DOCENTEMAPPA "
            ' String.IsNullOrEmpty does not treat whitespace as empty. A fiscal code of "  " still
            ' takes this branch and, after Trim, deletes only rows whose codfis_docenti is ''.
            If Not String.IsNullOrEmpty(iCodiceFiscale) Then
                SqlDelete += " Where codfis_docenti = '" & iCodiceFiscale.Trim.Replace("'", "''") & "'"
            Else
                ' iCodiceDocente must not be Nothing when this branch is taken, because Trim is
                ' called on it.
                SqlDelete += " Where Codice_Docenti = '" & iCodiceDocente.Trim.Replace("'", "''") & "'"
            End If

            ' iCodScuola must not be Nothing. When it is blank, no sede filter is added and every
            ' mapping of the teacher is deleted.
            If iCodScuola.Trim.Length > 0 Then SqlDelete += "   And CodSede_Scuole='" & iCodScuola.Trim.Replace("'", "''") & "'"

            Try
                Dim stringaconnessione As String
                Dim Sqlconn As SqlConnection
                stringaconnessione = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Sqlconn = New SqlConnection With {.ConnectionString = stringaconnessione}
                Try
                    If Sqlconn.State = ConnectionState.Closed Then
                        Sqlconn.Open()
                    End If
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf _
                        & " Non risulta esserci connessione con il Server" & vbCrLf _
                        & "Impossibile continuare "
                    Return False
                End Try
                Dim SqlCmd As SqlCommand = Sqlconn.CreateCommand
                SqlCmd.CommandText = SqlDelete
                SqlCmd.Connection = Sqlconn
                Try
                    SqlCmd.ExecuteNonQuery()
                Finally
                    If Sqlconn.State <> ConnectionState.Closed Then Sqlconn.Close()
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try
        End Function

        ''' <summary>
        ''' iCodiceDocente is placed inside IN (...) without quoting or escaping. It must already be
        ''' a list of SQL string literals, such as "'AB12','CD34'".
        ''' </summary>
        Public Function _DeleteRowBy_CodiceDocente_IN(ByVal iCodiceDocente As String, ByRef iErr As String) As Boolean
            Dim SqlDelete As String

            SqlDelete = " Delete From TBL_DOCENTEMAPPA " _
          & " Where Codice_DocentI in (" & iCodiceDocente & ")"

            Try
                Dim stringaconnessione As String
                Dim Sqlconn As SqlConnection
                stringaconnessione = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Sqlconn = New SqlConnection
                Sqlconn.ConnectionString = stringaconnessione
                Try
                    If Sqlconn.State = ConnectionState.Closed Then
                        Sqlconn.Open()
                    End If
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf _
                        & " Non risulta esserci connessione con il Server" & vbCrLf _
                        & "Impossibile continuare "
                    Return False
                End Try
                Dim SqlCmd As SqlCommand = Sqlconn.CreateCommand
                SqlCmd.CommandText = SqlDelete
                SqlCmd.Connection = Sqlconn
                Try
                    SqlCmd.ExecuteNonQuery()
                Finally
                    If Sqlconn.State <> ConnectionState.Closed Then Sqlconn.Close()
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Deletes mappings whose sede lies in one of the listed provinces and has xanarpe = 1. All
        ''' three conditions sit in the join's ON clause, so a mapping is removed only when a
        ''' matching sede row meets all of them.
        ''' </summary>
        Public Function _DeleteRowBy_IdProvinciaIn_AndUsoAlnerel(ByVal idProvinciaIn As String,
                                                                     ByRef iErr As String) As Boolean
            Dim SqlDelete As String

            ' "delete T from" removes rows only from the aliased TBL_DOCENTEMAPPA; the joined
            ' SediScolastiche rows are left as they are. idProvinciaIn is a raw numeric list, such
            ' as "1,2".
            SqlDelete = "delete T  from " _
                                   & " TBL_DOCENTEMAPPA T " _
                                   & " inner join SediScolastiche S  " _
                                   & "  on " _
                                   & " (" _
                                    & "    T.CodSede_Scuole=S.codsede    " _
                                   & "     and S.idprovincia in (" & idProvinciaIn & ")" _
                                   & "        and S.xanarpe=1 " _
                                    & "      )"
            Try
                Dim stringaconnessione As String
                Dim Sqlconn As SqlConnection
                stringaconnessione = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Sqlconn = New SqlConnection
                Sqlconn.ConnectionString = stringaconnessione
                Try
                    If Sqlconn.State = ConnectionState.Closed Then
                        Sqlconn.Open()
                    End If
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf _
                        & " Non risulta esserci connessione con il Server" & vbCrLf _
                        & "Impossibile continuare "
                    Return False
                End Try
                Dim SqlCmd As SqlCommand = Sqlconn.CreateCommand
                SqlCmd.CommandText = SqlDelete
                SqlCmd.Connection = Sqlconn
                Try
                    SqlCmd.ExecuteNonQuery()
                Finally
                    If Sqlconn.State <> ConnectionState.Closed Then Sqlconn.Close()
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Deletes mappings by teacher code using a staging table, not an IN list, in four steps:
        ''' create the table, bulk-load Dtinsert into it, delete through a join, then drop the
        ''' table. Each step depends on the one before it.
        ''' </summary>
        Public Function _DeleteRowBy_CodiceDocente_IN_TBLSWP(ByVal Dtinsert As DataTable,
                                                                  ByRef iErr As String) As Boolean
            Dim Escomand As New EseguiComando
            iErr = ""
            ' The name is "SWP_" followed by the current day, month and year (ddMMyyyy) and the
            ' time (HHmmss), 14 digits in all. Two calls in the same second would build the same
            ' table name.
            Dim NomeTabella As String = "SWP_" & Now.ToString("ddMMyyyy") & Now.ToString("HHmmss")
            ' The join below reads only the single codice column, so each code may be at most 100
            ' characters.
            Dim CreaTb As String = "Create table " & NomeTabella & " (codice Varchar(100))"
            Escomand.EseguiScript(CreaTb, iErr)
            ' If the CREATE reports an error, the method stops here and returns False; there is no
            ' table to drop yet.
            If Not String.IsNullOrEmpty(iErr) Then Return False
            iErr = ""
            ' InsertMassivo copies the DataTable's rows into the new staging table. Its error text
            ' is what decides whether the method goes on.
            Dbbind.InsertMassivo(Dtinsert, NomeTabella, iErr)
            ' On a load failure, the drop writes to a separate ErrDrop so the load error stays in
            ' iErr for the caller.
            If Not String.IsNullOrEmpty(iErr) Then
                Dim ErrDrop As String = ""
                Escomand.EseguiScript("Drop table " & NomeTabella, ErrDrop)
                Return False
            End If
            Dim SqlDelete As String

            ' The join on Codice_DocentI = codice deletes every mapping whose teacher code appears
            ' among the staged rows. A code staged twice does not remove anything extra.
            SqlDelete = "delete T  from " _
                                   & " TBL_DOCENTEMAPPA T " _
                                   & " inner join  " & NomeTabella & " S" _
                                   & " on T.Codice_DocentI=S.codice"
            Try
                Dim stringaconnessione As String
                Dim Sqlconn As SqlConnection
                stringaconnessione = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                Sqlconn = New SqlConnection
                Sqlconn.ConnectionString = stringaconnessione
                Try
                    If Sqlconn.State = ConnectionState.Closed Then
                        Sqlconn.Open()
                    End If
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf _
                        & " Non risulta esserci connessione con il Server" & vbCrLf _
                        & "Impossibile continuare "
                    Return False
                End Try
                Dim SqlCmd As SqlCommand = Sqlconn.CreateCommand
                SqlCmd.CommandText = SqlDelete
                SqlCmd.Connection = Sqlconn
                ' In this method, Finally both closes the connection and drops the staging table,
                ' whether or not the delete succeeded.
                Try
                    SqlCmd.ExecuteNonQuery()
                Finally
                    If Sqlconn.State <> ConnectionState.Closed Then Sqlconn.Close()
                    CreaTb = "Drop table " & NomeTabella
                    ' The drop writes its result into iErr, so after a True return iErr holds
                    ' whatever the drop reported. If the delete threw, the outer Catch then
                    ' overwrites iErr with the exception text.
                    Escomand.EseguiScript(CreaTb, iErr)
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try
        End Function
    End Class
End Namespace
