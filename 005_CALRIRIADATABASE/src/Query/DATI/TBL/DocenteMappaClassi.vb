Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Query.Application.Dbbind
Imports CALRIRIA.DATABASE.Query.Application.EseguiComando
Imports CALRIRIA.DATABASE.PublicVariabili.Connessione
Imports System.Data.SqlClient
Imports System.Globalization

Namespace Query.DATI.TBL
    ''' <summary>
    ''' Data access for table TBL_DOCENTEMAPPACLASSI. Each method builds its SQL text by string
    ''' concatenation. Reads go through PopolaDATI. Writes open their own SqlConnection from
    ''' _StringheDiConnessione.StringaDati, run one command and close it. Failures come back through
    ''' the ByRef error string together with a False or Nothing result, rather than as exceptions.
    ''' </summary>
    Public Class DocenteMappaClassi
        ''' <summary>
        ''' Returns the rows that match the filled-in fields of iClasse. Each filter is added only
        ''' when its field is set: Id above zero, or Codice_Docenti or CodSede_Scuole not blank
        ''' after trimming. With Id = 0 and both codes blank, every row comes back. iFlagLike is not
        ''' read.
        ''' </summary>
        Public Function GetRecord(ByVal iClasse As TBL_DOCENTEMAPPACLASSI,
                                         ByVal iOrder As String,
                                         ByVal iFlagLike As Boolean,
                                         ByRef iErr As String) As DataTable

            Dim Dt As System.Data.DataTable


            ' WHERE 1=1 lets each optional filter start with " AND" without tracking whether it is
            ' the first one. A null CodSede_Scuole is returned as an empty string so callers can
            ' Trim it directly.
            Dim Sql As String = "SELECT [id],[Codice_Docenti],[Classe],[sezione],[CodiceSperim_Mappa], 
        [CodiceSpecializ_Mappa],[Cod_Materie],[Disciplina],[Idutente],
        [Utente],[DataIns],[DataMod],isnull(CodSede_Scuole,'') CodSede_Scuole,codfis_docenti
  FROM TBL_DOCENTEMAPPACLASSI
  WHERE 1=1"

            Sql += IIf(iClasse.Id > 0, " AND id=" & iClasse.Id, "")
            ' VB's IIf evaluates both branches, and these lines run outside the Try. So
            ' Codice_Docenti and CodSede_Scuole must not be Nothing, or Trim throws to the caller.
            ' Single quotes are doubled so that a code containing O'X is sent as 'O''X'.
            Sql += IIf(iClasse.Codice_Docenti.Trim.Length > 0, " AND Codice_Docenti='" & iClasse.Codice_Docenti.Trim.Replace("'", "''") & "'", "")
            Sql += IIf(iClasse.CodSede_Scuole.Trim.Length > 0, " AND CodSede_Scuole='" & iClasse.CodSede_Scuole.Trim.Replace("'", "''") & "'", "")

            ' iOrder is appended verbatim and must not be Nothing. For example, "Codice_Docenti,
            ' Classe" produces "... WHERE 1=1 Order By Codice_Docenti, Classe".
            If iOrder.Trim.Length > 0 Then
                Sql += " Order By " & iOrder
            End If


            ' An exception escaping PopolaDATI becomes its message in iErr and a Nothing result.
            ' Otherwise the table PopolaDATI returns is passed through unchanged.
            Try
                Dt = PopolaDATI(Sql, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try

            Return Dt


        End Function

        ''' <summary>
        ''' Free-form query on the same table. The column list, condition, grouping and ordering are
        ''' inserted as given. WHERE is always emitted, so iWhere must hold a condition; use "1=1"
        ''' for all rows. For example, iCampi "Codice_Docenti, count(*)" with iGroupBy
        ''' "Codice_Docenti" returns one row per teacher code with its row count.
        ''' </summary>
        Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByRef err As String) As DataTable

            Dim Dt As System.Data.DataTable

            Dim Sql As String = " SELECT " & iCampi & "  
    FROM  TBL_DOCENTEMAPPACLASSI
 WHERE " & iWhere
            ' Group By and Order By are added only when their text is non-blank after trimming.
            ' Neither argument may be Nothing.
            If iGroupBy.Trim.Length > 0 Then
                Sql = Sql & " Group By " & iGroupBy
            End If
            If iOrderBy.Trim.Length > 0 Then
                Sql = Sql & " Order By " & iOrderBy
            End If

            Try
                Dt = PopolaDATI(Sql, err)
            Catch ex As Exception
                err = ex.Message.ToString
                Return Nothing
            End Try

            Return Dt

        End Function

        ''' <summary>
        ''' Returns the (Codice_Docenti, CodSede_scuole) pairs found in only one of
        ''' Tbl_DocenteMappaclassi and Tbl_DocenteMappa. For example, if pair A/S1 exists only in
        ''' the first table and B/S2 only in the second, both rows are returned. A pair present in
        ''' both tables is not returned.
        ''' </summary>
        Public Function GetCodiciDaAnalizzare(ByRef err As String) As DataTable

            Dim Dt As System.Data.DataTable

            ' EXCEPT and UNION each yield distinct rows, so a pair that is duplicated inside one
            ' table still appears once in the result.
            Dim Sql As String = " select distinct * from (
     (select  Codice_Docenti, CodSede_scuole from Tbl_DocenteMappaclassi
    except
    select  Codice_Docenti, CodSede_scuole from Tbl_DocenteMappa)
    union 
    (select  Codice_Docenti, CodSede_scuole from Tbl_DocenteMappa
    except 
     select  Codice_Docenti, CodSede_scuole from Tbl_DocenteMappaclassi)
    ) A"

            Try
                Dt = PopolaDATI(Sql, err)
            Catch ex As Exception
                err = ex.Message.ToString
                Return Nothing
            End Try

            Return Dt

        End Function


        ''' <summary>
        ''' Runs the stored procedure AggiungiCodSedeMappaClassi on a dedicated connection. Returns
        ''' True once the procedure has completed. A failure to connect returns False with a fixed
        ''' message. An error raised by the procedure is not caught here: the Finally block closes
        ''' the connection, and the exception then propagates to the caller.
        ''' </summary>
        Public Function NormalizzaMappaClassiConCodSEde(ByRef iErrore As String) As Boolean

            ' The Begin/End asynchronous command methods of SqlClient require Asynchronous
            ' Processing=true in the connection string. Without it, BeginExecuteNonQuery throws.
            Dim Connessione As String = _StringheDiConnessione.StringaDati & ";Asynchronous Processing=true"

            Dim Cn As New SqlClient.SqlConnection
            Cn.ConnectionString = Connessione
            Try                'apro e verifico la connessione
                If Cn.State = ConnectionState.Closed Then
                    Cn.Open()
                End If
            Catch

                ' The real exception is discarded. The caller sees only this fixed text, whatever
                ' the cause of the failed Open.
                iErrore = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                If Cn.State <> ConnectionState.Closed Then
                    Cn.Close()
                End If
                Return False
            End Try

            Dim Comando As System.Data.SqlClient.SqlCommand
            Comando = Cn.CreateCommand()
            Comando.CommandText = "Exec AggiungiCodSedeMappaClassi "
            ' A CommandTimeout of 0 removes the time limit, so a long-running procedure is never
            ' cut off by the client.
            Comando.CommandTimeout = 0
            Comando.Connection = Cn

            Try
                ' EndExecuteNonQuery is called immediately and blocks until the procedure
                ' finishes. The method therefore behaves synchronously despite the asynchronous
                ' API.
                Dim IAsycnh As IAsyncResult = Comando.BeginExecuteNonQuery()
                Comando.EndExecuteNonQuery(IAsycnh)
            Finally
                If Cn.State <> ConnectionState.Closed Then
                    Cn.Close()
                End If
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Overwrites every editable column of the row whose Id equals iClasse.Id. DataMod is set
        ''' by the server's getdate(). Text fields are trimmed and uppercased, except
        ''' Codice_Docenti, which is only trimmed. The affected-row count is not checked, so an Id
        ''' that matches no row still returns True.
        ''' </summary>
        Public Function _UpdateRowById(ByVal iClasse As TBL_DOCENTEMAPPACLASSI, _
                          ByRef iErr As String) As Boolean


            Dim Sql As String = " Update  TBL_DOCENTEMAPPACLASSI     
    Set  Codice_Docenti        ='" & iClasse.Codice_Docenti.Trim.Replace("'", "''") & "'
        ,Classe                =" & iClasse.Classe & "
        ,Sezione               ='" & iClasse.Sezione.ToUpper.Trim.Replace("'", "''") & "'
        ,TipoIstituto_Scuole   ='" & iClasse.TipoIstituto_Scuole.ToUpper.Trim.Replace("'", "''") & "'
        ,CodiceSperim_Mappa    ='" & iClasse.CodiceSperim_Mappa.ToUpper.Trim.Replace("'", "''") & "'
        ,CodiceSpecializ_Mappa ='" & iClasse.CodiceSpecializ_Mappa.ToUpper.Trim.Replace("'", "''") & "'
        ,Cod_Materie ='" & iClasse.Cod_Materie.ToUpper.Trim.Replace("'", "''") & "'
        ,Disciplina ='" & iClasse.Disciplina.ToUpper.Trim.Replace("'", "''") & "'
        ,IdUtente  =" & iClasse.IdUtente & "
        ,Utente  ='" & iClasse.Utente.ToUpper.Trim.Replace("'", "''") & "'
        ,DataMod=getdate()
        ,CodSede_Scuole='" & iClasse.CodSede_Scuole.ToUpper.Trim.Replace("'", "''") & "'
        ,codfis_docenti='" & iClasse.codfis_docenti.ToUpper.Trim.Replace("'", "''") & "'
 Where id =" & iClasse.Id


            ' There are two error paths. A failed Open gives the fixed message. Any later
            ' exception, such as a SQL error, gives the full ex.ToString, including the stack
            ' trace. The inner Finally closes the connection before the outer Catch reports the
            ' error.
            Try
                Dim Connessione As String = _StringheDiConnessione.StringaDati
                Dim Cn As New SqlClient.SqlConnection
                Cn.ConnectionString = Connessione
                Try
                    ' APRO E VERIFICO LA CONNESSIONE
                    If Cn.State = ConnectionState.Closed Then
                        Cn.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim Comando As System.Data.SqlClient.SqlCommand
                Comando = Cn.CreateCommand()
                Comando.CommandText = Sql
                Comando.Connection = Cn
                Try
                    Comando.ExecuteNonQuery()
                Finally
                    If Cn.State <> ConnectionState.Closed Then
                        Cn.Close()
                    End If
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try


        End Function


        ''' <summary>
        ''' Inserts one row built from iClasse. Id, DataIns and DataMod are absent from the column
        ''' list, so the table's defaults fill them. The new Id is not returned to the caller. There
        ''' are twelve columns and twelve values, in the same order; adding a column means adding
        ''' its value at the matching position.
        ''' </summary>
        Public Function _InsertNewRow(ByVal iClasse As TBL_DOCENTEMAPPACLASSI, _
                          ByRef iErr As String) As Boolean



            Dim Sql As String = _
" INSERT INTO TBL_DOCENTEMAPPACLASSI ([Codice_Docenti],[Classe],[sezione],[TipoIstituto_Scuole],[CodiceSperim_Mappa], 
                                [CodiceSpecializ_Mappa],[Cod_Materie],[Disciplina],[Idutente],
                               [Utente],CodSede_Scuole,codfis_docenti) 
 VALUES ('" & iClasse.Codice_Docenti.Trim.Replace("'", "''") & "'," & _
 iClasse.Classe & _
 ",'" & iClasse.Sezione.ToUpper.Trim.Replace("'", "''") & "','" & _
        iClasse.TipoIstituto_Scuole.ToUpper.Trim.Replace("'", "''") & "','" & _
        iClasse.CodiceSperim_Mappa.ToUpper.Trim.Replace("'", "''") & "','" & _
        iClasse.CodiceSpecializ_Mappa.ToUpper.Trim.Replace("'", "''") & "','" & _
        iClasse.Cod_Materie.ToUpper.Trim.Replace("'", "''") & "','" & _
        iClasse.Disciplina.ToUpper.Trim.Replace("'", "''") & "'," & _
        iClasse.IdUtente & ",'" & _
        iClasse.Utente.ToUpper.Trim.Replace("'", "''") & "','" & _
        iClasse.CodSede_Scuole.ToUpper.Trim.Replace("'", "''") & "','" & _
        iClasse.codfis_docenti.ToUpper.Trim.Replace("'", "''") & "')"

            Try
                Dim Connessione As String = _StringheDiConnessione.StringaDati
                Dim Cn As New SqlClient.SqlConnection
                Cn.ConnectionString = Connessione
                Try
                    ' APRO E VERIFICO LA CONNESSIONE
                    If Cn.State = ConnectionState.Closed Then
                        Cn.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim Comando As System.Data.SqlClient.SqlCommand
                Comando = Cn.CreateCommand()
                Comando.CommandText = Sql
                Comando.Connection = Cn
                Try
                    Comando.ExecuteNonQuery()
                Finally
                    If Cn.State <> ConnectionState.Closed Then
                        Cn.Close()
                    End If
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try


        End Function
        ''' <summary>
        ''' Deletes the single row with the given Id. An Id of 0, or one that matches no row,
        ''' deletes nothing but still returns True.
        ''' </summary>
        Public Function _DeleteRowById(ByVal iClasse As TBL_DOCENTEMAPPACLASSI, _
                                  ByRef iErr As String) As Boolean

            Dim Sql As String = _
                                   " Delete From TBL_DOCENTEMAPPACLASSI " & _
                                   " Where ID = " & iClasse.Id

            Try
                Dim Connessione As String = _StringheDiConnessione.StringaDati
                Dim Cn As New SqlClient.SqlConnection
                Cn.ConnectionString = Connessione
                Try
                    ' APRO E VERIFICO LA CONNESSIONE
                    If Cn.State = ConnectionState.Closed Then
                        Cn.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim Comando As System.Data.SqlClient.SqlCommand
                Comando = Cn.CreateCommand()
                Comando.CommandText = Sql
                Comando.Connection = Cn
                Try
                    Comando.ExecuteNonQuery()
                Finally
                    If Cn.State <> ConnectionState.Closed Then
                        Cn.Close()
                    End If
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try


        End Function

        ''' <summary>
        ''' IDIN is placed inside IN ( ) as-is and must be a comma-separated list of numbers, such
        ''' as "3,7,12". An empty string gives "IN ( )", which SQL Server rejects. That error comes
        ''' back in iErr with False.
        ''' </summary>
        Public Function _DeleteRowById_IN(ByVal IDIN As String,
                          ByRef iErr As String) As Boolean

            Dim Sql As String =
                                   " Delete From TBL_DOCENTEMAPPACLASSI " &
                                   " Where ID in ( " & IDIN & ")"

            Try
                Dim Connessione As String = _StringheDiConnessione.StringaDati
                Dim Cn As New SqlClient.SqlConnection
                Cn.ConnectionString = Connessione
                Try
                    ' APRO E VERIFICO LA CONNESSIONE
                    If Cn.State = ConnectionState.Closed Then
                        Cn.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim Comando As System.Data.SqlClient.SqlCommand
                Comando = Cn.CreateCommand()
                Comando.CommandText = Sql
                Comando.Connection = Cn
                Try
                    Comando.ExecuteNonQuery()
                Finally
                    If Cn.State <> ConnectionState.Closed Then
                        Cn.Close()
                    End If
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try


        End Function
        ''' <summary>
        ''' Deletes every row whose codfis_docenti and CodSede_Scuole equal the trimmed arguments.
        ''' The arguments are not uppercased, unlike the values stored by _InsertNewRow and
        ''' _UpdateRowById. A lower-case argument therefore matches only under a case-insensitive
        ''' column collation.
        ''' </summary>
        Public Function _DeleteRowBy_CodiceFiscale_E_CodScuola(ByVal iCodiceFiscale As String, ByVal iCodScuola As String,
                          ByRef iErr As String) As Boolean

            Dim Sql As String =
                                   " Delete From TBL_DOCENTEMAPPACLASSI " &
                                   " Where codfis_docenti = '" & iCodiceFiscale.Trim.Replace("'", "''") & "' " &
                                     "  And CodSede_Scuole='" & iCodScuola.Trim.Replace("'", "''") & "'"

            Try
                Dim Connessione As String = _StringheDiConnessione.StringaDati
                Dim Cn As New SqlClient.SqlConnection
                Cn.ConnectionString = Connessione
                Try
                    ' APRO E VERIFICO LA CONNESSIONE
                    If Cn.State = ConnectionState.Closed Then
                        Cn.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim Comando As System.Data.SqlClient.SqlCommand
                Comando = Cn.CreateCommand()
                Comando.CommandText = Sql
                Comando.Connection = Cn
                Try
                    Comando.ExecuteNonQuery()
                Finally
                    If Cn.State <> ConnectionState.Closed Then
                        Cn.Close()
                    End If
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try


        End Function
        ''' <summary>
        ''' iCodiceDocenti goes inside IN ( ) verbatim. Because the codes are text, the caller must
        ''' pass them already quoted and comma-separated, for example "'D1','D2'".
        ''' </summary>
        Public Function _DeleteRowBy_CodiceDocente_IN(ByVal iCodiceDocenti As String,
          ByRef iErr As String) As Boolean

            Dim Sql As String =
                                   " Delete From TBL_DOCENTEMAPPACLASSI " &
                                   " Where Codice_Docenti in (" & iCodiceDocenti & ")"

            Try
                Dim Connessione As String = _StringheDiConnessione.StringaDati
                Dim Cn As New SqlClient.SqlConnection
                Cn.ConnectionString = Connessione
                Try
                    ' APRO E VERIFICO LA CONNESSIONE
                    If Cn.State = ConnectionState.Closed Then
                        Cn.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim Comando As System.Data.SqlClient.SqlCommand
                Comando = Cn.CreateCommand()
                Comando.CommandText = Sql
                Comando.Connection = Cn
                Try
                    Comando.ExecuteNonQuery()
                Finally
                    If Cn.State <> ConnectionState.Closed Then
                        Cn.Close()
                    End If
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try


        End Function
        ''' <summary>
        ''' Deletes rows for a set of teacher codes given as a DataTable, instead of an IN list. The
        ''' steps are: create a scratch table, bulk-load the codes into it, delete through a join,
        ''' then drop the scratch table. Each step reports through iErr.
        ''' </summary>
        Public Function _DeleteRowBy_CodiceDocente_IN_TBLSWP(ByVal Dtinsert As DataTable, ByRef iErr As String) As Boolean


            Dim MySql As String
            Dim prg200 As EseguiComando = New EseguiComando


            iErr = ""

            ' The scratch table name is SWP_ followed by ddMMyyyy and HHmmss, fourteen digits in
            ' all. Two calls within the same second produce the same name, so the second CREATE
            ' fails and that call returns False.
            Dim Tabella As String = "SWP_" & Now.ToString("ddMMyyyy") & Now.ToString("HHmmss")

            MySql = "Create table " & Tabella & " (codice Varchar(100))"

            ' A non-empty iErr means the scratch table was not created, so the method stops before
            ' loading or deleting anything.
            prg200.EseguiScript(MySql, iErr)
            If Not String.IsNullOrEmpty(iErr) Then Return False
            iErr = ""

            ' The rows of Dtinsert are loaded into the scratch table, whose only column is codice
            ' (Varchar(100)).
            CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivo(Dtinsert, Tabella, iErr)
            If Not String.IsNullOrEmpty(iErr) Then
                Dim ErrDrop As String = ""
                ' The drop uses its own error variable, so iErr keeps the InsertMassivo message
                ' for the caller.
                prg200.EseguiScript("Drop table " & Tabella, ErrDrop)
                Return False
            End If

            ' The inner join deletes every TBL_DOCENTEMAPPACLASSI row whose Codice_Docenti equals
            ' a loaded code. Duplicate codes in Dtinsert do not change which rows are removed.
            Dim Sql As String =
                    "delete T  " &
                    " from  TBL_DOCENTEMAPPACLASSI T " &
                    " inner join  " & Tabella & " S on T.Codice_DocentI=S.codice"

            'PULISCO TUTTI QUANTI GLI ALTRI CODICI CLASSE DI QUESTI CODICI DOCENTI
            'perchè verranno caricati successivamente 

            Try
                Dim Connessione As String = _StringheDiConnessione.StringaDati
                Dim Cn As New SqlClient.SqlConnection
                Cn.ConnectionString = Connessione
                Try
                    ' APRO E VERIFICO LA CONNESSIONE
                    If Cn.State = ConnectionState.Closed Then
                        Cn.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim Comando As System.Data.SqlClient.SqlCommand
                Comando = Cn.CreateCommand()
                Comando.CommandText = Sql
                Comando.Connection = Cn
                Try
                    Comando.ExecuteNonQuery()
                Finally
                    If Cn.State <> ConnectionState.Closed Then
                        Cn.Close()
                    End If


                    ' The drop is in the Finally block, so it runs whether the delete succeeded or
                    ' threw.
                    MySql = "Drop table " & Tabella


                    ' The drop writes into iErr. A failed drop after a successful delete therefore
                    ' returns True with a non-empty iErr, so callers should check both. If the
                    ' delete threw, the outer Catch then replaces iErr with that exception.
                    prg200.EseguiScript(MySql, iErr)
                End Try

                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try


        End Function

        ''' <summary>
        ''' Deletes the rows whose CodSede_Scuole matches a SediScolastiche.codsede that has an
        ''' idprovincia in the list and xanarpe = 1. Rows with no matching site are kept, because
        ''' the inner join acts as the filter. idProvinciaIn is inserted verbatim as a
        ''' comma-separated list, such as "1,5".
        ''' </summary>
        Public Function _DeleteRowBy_IdProvinciaIn_AndUsoAlnerel(ByVal idProvinciaIn As String,
                                                                 ByRef iErr As String) As Boolean

            Dim Sql As String =
 "delete T " &
 " from  TBL_DOCENTEMAPPACLASSI T" &
 " inner join SediScolastiche S   " &
 " on  (   " &
 "     T.CodSede_Scuole=S.codsede" &
 "        and S.idprovincia in (" & idProvinciaIn & ")" &
 "        and S.xanarpe=1      " &
 " )"


            ' This uses the same connection and error-reporting pattern as the other write
            ' methods. The connection is closed in Finally, and only exceptions thrown after a
            ' successful Open are reported with ex.ToString.
            Try
                Dim Connessione As String = _StringheDiConnessione.StringaDati
                Dim Cn As New SqlClient.SqlConnection
                Cn.ConnectionString = Connessione
                Try
                    ' APRO E VERIFICO LA CONNESSIONE
                    If Cn.State = ConnectionState.Closed Then
                        Cn.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim Comando As System.Data.SqlClient.SqlCommand
                Comando = Cn.CreateCommand()
                Comando.CommandText = Sql
                Comando.Connection = Cn
                Try
                    Comando.ExecuteNonQuery()
                Finally
                    If Cn.State <> ConnectionState.Closed Then
                        Cn.Close()
                    End If
                End Try
                Return True
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try


        End Function

    End Class
End Namespace
