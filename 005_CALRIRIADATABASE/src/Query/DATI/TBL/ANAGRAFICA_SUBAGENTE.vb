Imports System.Data.SqlClient
Imports CALRIRIA.DATABASE.Mapping
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATABASE.Query.Application.Dbbind
Imports CALRIRIA.DATABASE.PublicVariabili.Connessione
Namespace Query.DATI.TBL
''' <summary>
''' Reads and writes the AnagraficaSubAgente table, alone or joined with ZonaAgenti, Scuole and
''' editori, by building SQL text from caller values. Read methods start from WHERE 1=1, append
''' optional filters and an ORDER BY, and hand the text to PopolaDATI, returning its DataTable or
''' Nothing with the message in iErr. Write methods each open a new SqlConnection from
''' _StringheDiConnessione.StringaDati, run one non-query, close it in Finally and report failure as
''' False plus text in the ByRef error string. No state is kept between calls, and ids are never
''' generated here: _InsertNewRow writes iClasse.Id as given, and getMaxId only reports the current
''' highest Id.
''' </summary>
Public Class Anagrafica_SubAgente


    ''' <summary>
    ''' Lettura per ID Del record
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As TBL_ANAGRAFICA_SUBAGENTE, _
                              ByVal iOrderBy As String, _
                              ByVal iEscludiStoricizzati As Boolean, _
                              ByRef iErr As String) As DataTable

        ' The SQL is built before the Try, so a Nothing Password, Login or iOrderBy raises a
        ' NullReferenceException that reaches the caller instead of being stored in iErr.
        Dim sSQL As String

        ' WHERE 1=1 lets every optional filter begin with AND, whichever filters are present.
        ' Denominazione joins the null-safe parts with a space: Cognome 'Verdi' and Nome NULL give
        ' 'Verdi '.
        sSQL = "SELECT " & _
            " isnull(Cognome,'') Cognome, isnull(Nome,'') Nome,         isnull(cognome,'') + ' ' + isnull(nome,'') Denominazione, DataNasc, Indirizzo, Cap, IdComune, IdProvincia, Telefono," & _
            "         Cellulare, CodFisc, PIva, Email, Annullato, TipoSubAgente, Login, Password," & _
            "         AttivaScadenzaPwd, DataScadenzaPwd," & _
            "         isnull(isLoggato,0) isLoggato,DataLogin,DataLogOut,isnull(isDeleted,0) isDeleted," & _
            "         NumTessera,id  " & _
            " FROM AnagraficaSubAgente " & _
            " WHERE 1=1"

        '--- Aggiunge Eventuali Parametri inseriti nella Query
        sSQL += IIf(iClasse.Id > 0, " AND id=" & iClasse.Id, "")

        ' The Password and Login filters apply only when the value is non-blank after Trim. A
        ' single quote is doubled so the value stays one literal: O'Neil becomes 'O''Neil'. With
        ' both set, the query finds the account matching those credentials. IIf evaluates both
        ' branches, so the strings are trimmed even when they are empty.
        sSQL += IIf(iClasse.Password.Trim.Length > 0, " AND  Password='" & iClasse.Password.Trim.Replace("'", "''") & "'", "")

        sSQL += IIf(iClasse.Login.Trim.Length > 0, " AND Login='" & iClasse.Login.Trim.Replace("'", "''") & "'", "")


        ' A NULL isDeleted counts as 0 here, so only rows explicitly set to 1 are dropped.
        If iEscludiStoricizzati Then
            sSQL += " AND ISNULL(ISDELETED,0)<>1"
        End If

        ' iOrderBy is pasted verbatim and must be a valid column list such as "Cognome, Nome"; a
        ' blank value leaves the order to the server.
        If iOrderBy.Trim.Length > 0 Then
            sSQL = sSQL & " ORDER BY " & iOrderBy
        End If

        ' PopolaDATI also receives iErr. Any exception it throws is reduced to its Message and the
        ' caller gets Nothing, so the result must be checked before use.
        Try
            Return PopolaDATI(sSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' recupera la sigla sdede delll'agente
    ''' </summary>
    Public Function GetRecordSedeSubAgente(idSubAgente As Integer, _
                              ByVal iOrderBy As String, _
                              ByVal iEscludiStoricizzati As Boolean, _
                              ByRef iErr As String) As DataTable

        ' Builds a derived table Tagenti holding the school codes that ZonaAgenti assigns to
        ' idSubAgente, then returns each distinct CODSEDE of the Scuole rows matching them; an
        ' agent with no zones gives an empty table. Because of DISTINCT, the server accepts ORDER
        ' BY only on select-list columns, here CODSEDE.
        Dim sSQL As String

        sSQL = "SELECT distinct  CODSEDE   " & _
               "FROM SCUOLE   " & _
               "inner join (SELECT CODMECCANOGRAFICO 			   " & _
               "FROM ZONAAGENTI  			   " & _
               "WHERE IDSUBAGENTE=" & idSubAgente
        ' Closes the subquery. The join key is the school code: CodMeccanografico on one side and
        ' CodScuola on the other.
        sSQL += ") Tagenti on Tagenti.CodMeccanografico=Scuole.CodScuola "


        If iOrderBy.Trim.Length > 0 Then
            sSQL = sSQL & " ORDER BY " & iOrderBy
        End If

        Try
            Return PopolaDATI(sSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Max(Id) always yields one row. On an empty table that value is NULL, Convert.ToInt32 throws
    ''' on DBNull, and the Catch returns 0. So 0 comes back both for an empty table and for a failed
    ''' read, each with a message in iErr.
    ''' </summary>
    Public Function getMaxId(ByRef iErr As String) As Integer
        Dim sSQL As String

        sSQL = "SELECT  Max(Id) " & _
            " FROM AnagraficaSubAgente " & _
            " WHERE 1=1"


        Try
            Return Convert.ToInt32(PopolaDATI(sSQL, iErr).Rows(0).Item(0))

        Catch ex As Exception
            iErr = ex.Message.ToString
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Lettura per codice meccanografico della scuola
    ''' </summary>
    Public Function GetRecordByCodiceMeccanografico(ByVal iCodScuola As String, ByVal iFlagConSigla As Boolean, _
                              ByVal iOrderBy As String, _
                              ByRef iErr As String) As DataTable

        ' Lists undeleted sub agents linked through ZonaAgenti to the school code iCodScuola.
        ' Deleted rows are always excluded here, and there is no flag to include them.
        Dim sSQL As String

        sSQL = "SELECT  DISTINCT Id, isnull(cognome,'') + ' ' + isnull(nome,'') Denominazione " & vbCrLf
        ' The sigla column and the editori join below must be added together. With the flag,
        ' DISTINCT yields one row per agent and sigla, so an agent covering the school for two
        ' editori with different sigle appears twice; without the flag it appears once.
        If iFlagConSigla Then
            sSQL += " ,editori.sigla "
        End If

        sSQL += "  FROM  AnagraficaSubAgente " & vbCrLf & _
                " Inner  join ZonaAgenti on  AnagraficaSubAgente.id=ZonaAgenti.IdSubAgente  " & vbCrLf
        If iFlagConSigla Then
            sSQL += " inner join editori on  editori.coded=zonaagenti.CodEditore "
        End If
        ' The school code is quote-escaped and compared as a string. The vbCrLf breaks only affect
        ' the layout of the text.
        sSQL += " WHERE  ISNULL(ISDELETED,0)<>1   " & _
                  "And  ZonaAgenti.CodMeccanografico='" & Replace(iCodScuola, "'", "''") & "'"

        If iOrderBy.Trim.Length > 0 Then
            sSQL = sSQL & " ORDER BY " & iOrderBy
        End If

        Try
            Return PopolaDATI(sSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Same columns and filters as GetRecord, but through a right join, so every ZonaAgenti row is
    ''' kept. A zone whose IdSubAgente matches no agent yields NULL agent columns, Denominazione '
    ''' ', and isLoggato and isDeleted of 0, and it survives the isDeleted filter. A Password or
    ''' Login filter drops such rows, since NULL never equals a value. DISTINCT merges the repeats
    ''' of an agent listed in several zones.
    ''' </summary>
    Public Function GetRecordconZonario(ByVal iClasse As TBL_ANAGRAFICA_SUBAGENTE, _
           ByVal iOrderBy As String, _
           ByVal iEscludiStoricizzati As Boolean, _
           ByRef iErr As String) As DataTable

        Dim sSQL As String

        sSQL = "SELECT  DISTINCT Id, NumTessera, isnull(Cognome,'') Cognome, isnull(Nome,'') Nome,         isnull(cognome,'') + ' ' + isnull(nome,'') Denominazione, DataNasc, Indirizzo, Cap, IdComune, IdProvincia, Telefono," & _
            "         Cellulare, CodFisc, PIva, Email, Annullato, TipoSubAgente, Login, Password," & _
            "         AttivaScadenzaPwd, DataScadenzaPwd," & _
            "         isnull(isLoggato,0) isLoggato,DataLogin,DataLogOut,isnull(isDeleted,0) isDeleted " & _
            " FROM  AnagraficaSubAgente" & _
            " right join ZonaAgenti on  AnagraficaSubAgente.id=ZonaAgenti.IdSubAgente  " & _
            " WHERE 1=1"

        '--- Aggiunge Eventuali Parametri inseriti nella Query
        sSQL += IIf(iClasse.Id > 0, " AND id=" & iClasse.Id, "")

        sSQL += IIf(iClasse.Password.Trim.Length > 0, " AND  Password='" & iClasse.Password.Trim.Replace("'", "''") & "'", "")

        sSQL += IIf(iClasse.Login.Trim.Length > 0, " AND Login='" & iClasse.Login.Trim.Replace("'", "''") & "'", "")


        If iEscludiStoricizzati Then
            sSQL += " AND ISNULL(ISDELETED,0)<>1"
        End If


        If iOrderBy.Trim.Length > 0 Then
            sSQL = sSQL & " ORDER BY " & iOrderBy
        End If

        Try
            Return PopolaDATI(sSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Update
    ''' </summary>
    Public Function _UpdateRowById(ByVal iClasse As TBL_ANAGRAFICA_SUBAGENTE, _
                           ByRef iErr As String) As Boolean

        ' Rewrites every column of row iClasse.Id from iClasse, so the object must carry the full
        ' current record. Text is quote-doubled before Trim, and every string property must be
        ' non-Nothing.
        Dim sSQL As String
        Dim sCnnString As String

        sSQL = " Update AnagraficaSubAgente  " & _
               " set Cognome             ='" & iClasse.Cognome.Replace("'", "''").Trim & "'" & _
                     "      ,Nome          ='" & iClasse.Nome.Replace("'", "''").Trim & "'"
        ' Years up to 1901, including a default Date of year 1, are stored as NULL. The dd/MM/yyyy
        ' text is converted by SQL Server under the session's date format, so 5 March 1980 is sent
        ' as '05/03/1980' and is read correctly only with day-first settings.
        If iClasse.DataNasc.Year > 1901 Then
            sSQL += "      ,DataNasc          ='" & iClasse.DataNasc.ToString("dd/MM/yyyy") & "'"

        Else
            sSQL += ", DataNasc=Null"
        End If


        ' IdComune and IdProvincia are quoted whatever their type. TipoSubAgente and
        ' AttivaScadenzaPwd go in bare and must render as SQL numbers. isDeleted becomes 1 or 0
        ' from the Boolean.
        sSQL += "      ,Indirizzo          ='" & iClasse.Indirizzo.Replace("'", "''").Trim & "'" & _
                      "      ,Cap          ='" & iClasse.Cap.Replace("'", "''").Trim & "'" & _
                      "      ,IdComune          ='" & iClasse.IdComune & "'" & _
                      "      ,IdProvincia          ='" & iClasse.IdProvincia & "'" & _
                      "      ,Telefono          ='" & iClasse.Telefono.Replace("'", "''").Trim & "'" & _
                      "      ,Cellulare          ='" & iClasse.Cellulare.Replace("'", "''").Trim & "'" & _
                      "      ,CodFisc          ='" & iClasse.CodFis.Replace("'", "''").Trim & "'" & _
                      "      ,PIva          ='" & iClasse.PIva.Replace("'", "''").Trim & "'" & _
                      "      ,Email          ='" & iClasse.Email.Replace("'", "''").Trim & "'" & _
                      "      ,Annullato          ='" & iClasse.Annullato.Replace("'", "''").Trim & "'" & _
                      "      ,TipoSubAgente          =" & iClasse.TipoSubAgente & _
                      "      ,Login          ='" & iClasse.Login.Replace("'", "''").Trim & "'" & _
                      "      ,Password          ='" & iClasse.Password.Replace("'", "''").Trim & "'" & _
                      "      ,AttivaScadenzaPwd  =" & iClasse.AttivaScadenzaPwd & _
                      "      ,isDeleted=" & IIf(iClasse.isDeleted, 1, 0)


        ' The expiry date has its own threshold: a year of 2000 or earlier, including an unset
        ' Date, clears it to NULL.
        If iClasse.DataScadenzaPwd.Year > 2000 Then
            sSQL += "      ,DataScadenzaPwd          ='" & iClasse.DataScadenzaPwd.ToString("dd/MM/yyyy") & "'"
        Else
            sSQL += "      ,DataScadenzaPwd          =null"
        End If


        ' A NumTessera of 0 means no card and is stored as NULL, as in _InsertNewRow.
        If iClasse.NumTessera = 0 Then
            sSQL += ",NumTessera=null"
        Else
            sSQL += ",NumTessera=" & iClasse.NumTessera
        End If

        ' An Id absent from the table updates nothing, and the method still returns True, since
        ' the affected-row count is ignored.
        sSQL += " Where Id = " & iClasse.Id


        Try

            ' Each call builds its own connection from the shared connection string.
            sCnnString = _StringheDiConnessione.StringaDati

            Dim sqlConnection1 As New SqlConnection
            sqlConnection1.ConnectionString = sCnnString


            ' A failed Open is replaced by a fixed message and False; the original exception is
            ' not kept.
            Try
                If sqlConnection1.State = ConnectionState.Closed Then sqlConnection1.Open()
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try


            ' Finally closes the connection whether or not the command throws. A command error
            ' then reaches the outer Catch, which stores ex.ToString with the full type and stack,
            ' unlike the read methods, which keep only the Message.
            Try
                Dim cmd As SqlCommand = sqlConnection1.CreateCommand
                cmd.CommandText = sSQL
                cmd.Connection = sqlConnection1
                cmd.ExecuteNonQuery()
            Finally
                If sqlConnection1.State <> ConnectionState.Closed Then sqlConnection1.Close()
            End Try

            Return True

        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Truncate tabella
    ''' </summary>
    Public Function _truncate( _
                           ByRef iErr As String) As Boolean

        ' Empties the whole table with no condition, using the same open, execute and close
        ' pattern as _UpdateRowById.
        Dim sSQL As String
        Dim sCnnString As String

        sSQL = " truncate  table AnagraficaSubAgente "

        Try

            sCnnString = _StringheDiConnessione.StringaDati

            Dim sqlConnection1 As New SqlConnection
            sqlConnection1.ConnectionString = sCnnString


            Try
                If sqlConnection1.State = ConnectionState.Closed Then sqlConnection1.Open()
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try


            Try
                Dim cmd As SqlCommand = sqlConnection1.CreateCommand
                cmd.CommandText = sSQL
                cmd.Connection = sqlConnection1
                cmd.ExecuteNonQuery()
            Finally
                If sqlConnection1.State <> ConnectionState.Closed Then sqlConnection1.Close()
            End Try

            Return True

        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Inserts iClasse as a new row with the explicit id it carries, so the caller must choose an
    ''' id not yet used. isDeleted is not listed and takes whatever the table supplies. The column
    ''' list and the values appended below must stay in the same order.
    ''' </summary>
    Public Function _InsertNewRow(ByVal iClasse As TBL_ANAGRAFICA_SUBAGENTE, _
                           ByRef iErr As String) As Boolean


        Dim sSQL As String
        Dim sCnnString As String

        sSQL = " INSERT INTO         AnagraficaSubAgente " & _
               " ( id,Cognome, Nome, DataNasc, Indirizzo, Cap, IdComune, IdProvincia, Telefono," & _
               "   Cellulare, CodFisc, PIva, Email, Annullato, TipoSubAgente, Login, Password," & _
               "   AttivaScadenzaPwd, DataScadenzaPwd,isLoggato,NumTessera) " & _
               " VALUES (" & iClasse.Id & ",'" & iClasse.Cognome.Replace("'", "''").Trim & "','" & iClasse.Nome.Replace("'", "''").Trim & "',"

        ' Here the threshold is 1900: a year of 1900 or earlier becomes NULL, and any later date
        ' is written as day-first text, as in _UpdateRowById.
        If iClasse.DataNasc.Year > 1900 Then
            sSQL += "'" & iClasse.DataNasc.ToString("dd/MM/yyyy") & "',"

        Else
            sSQL += "Null,"
        End If

        ' Same quoting split as in the update: IdComune and IdProvincia are quoted, TipoSubAgente
        ' and AttivaScadenzaPwd are bare, and each is followed by the comma the next value needs.
        sSQL = sSQL & "'" & iClasse.Indirizzo.Replace("'", "''").Trim & "','" & iClasse.Cap.Replace("'", "''").Trim & "','" & iClasse.IdComune & "','" & iClasse.IdProvincia & "','" & iClasse.Telefono.Replace("'", "''").Trim & "','" & iClasse.Cellulare.Replace("'", "''").Trim & "','" & iClasse.CodFis.Replace("'", "''").Trim & "','" & iClasse.PIva.Replace("'", "''").Trim & "','" & iClasse.Email.Replace("'", "''").Trim & "','" & iClasse.Annullato.Replace("'", "''").Trim & "'," & iClasse.TipoSubAgente & ",'" & _
                      iClasse.Login.Replace("'", "''").Trim & "','" & iClasse.Password.Replace("'", "''").Trim & "'," & _
                        iClasse.AttivaScadenzaPwd & ","


        ' Unlike the update's 2000 threshold, any expiry year after 1900 is written here.
        If iClasse.DataScadenzaPwd.Year > 1900 Then
            sSQL += "'" & iClasse.DataScadenzaPwd.ToString("dd/MM/yyyy") & "',"
        Else
            sSQL += "Null,"
        End If

        ' A new row starts with isLoggato set to 1.
        sSQL += "1,"


        ' A NumTessera of 0 goes in as NULL; otherwise its number is the last value before the
        ' closing parenthesis.
        If iClasse.NumTessera = 0 Then
            sSQL += "Null"
        Else
            sSQL &= iClasse.NumTessera
        End If

        sSQL += ")"


        Try

            sCnnString = _StringheDiConnessione.StringaDati

            Dim sqlConnection1 As New SqlConnection
            sqlConnection1.ConnectionString = sCnnString


            Try
                If sqlConnection1.State = ConnectionState.Closed Then sqlConnection1.Open()
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try


            Try
                Dim cmd As SqlCommand = sqlConnection1.CreateCommand
                cmd.CommandText = sSQL
                cmd.Connection = sqlConnection1
                cmd.ExecuteNonQuery()
            Finally
                If sqlConnection1.State <> ConnectionState.Closed Then sqlConnection1.Close()
            End Try

            Return True

        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Aggiorna Lo stato di loggato al sistema
    ''' </summary>
    Public Function Log_In(ByVal iidUtente As Integer, ByRef Err As String) As Boolean
        ' Stamps DataLogin with the server's getdate() and sets isLoggato to 1 for iidUtente; an
        ' unknown id changes nothing and still returns True. The Finally closes only an Open
        ' connection, where the other methods test for not Closed.
        Dim sSql As String
        Dim ObjCnn As SqlClient.SqlConnection
        Dim sCnnString As String
        Dim ObjCmd As SqlCommand

        sSql = "UPDATE AnagraficaSubAgente  " & _
        "  SET DataLogin = getdate() " & _
        "     ,isLoggato=1 " & _
        "WHERE id=" & iidUtente
        Try
            'Lettura della Stringa di Connessione
            sCnnString = _StringheDiConnessione.StringaDati
            ObjCnn = New SqlConnection
            ObjCnn.ConnectionString = sCnnString

            Try
                If ObjCnn.State = ConnectionState.Closed Then ObjCnn.Open()
            Catch
                Err = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try

            Try
                ObjCmd = ObjCnn.CreateCommand
                ObjCmd.CommandText = sSql
                ObjCmd.Connection = ObjCnn
                ObjCmd.ExecuteNonQuery()
            Finally
                If ObjCnn.State = ConnectionState.Open Then ObjCnn.Close()
            End Try
            Return True
        Catch ex As Exception
            Err = ex.ToString
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Aggiorna lo stato di loggato al sistema
    ''' </summary>
    Public Function Log_Out(ByVal iidUtente As Integer, ByRef Err As String) As Boolean
        ' Mirrors Log_In: it stamps DataLogOut and clears isLoggato, so isLoggato reflects
        ' whichever of the two ran last for that id.
        Dim sSql As String
        Dim ObjCnn As SqlClient.SqlConnection
        Dim sCnnString As String
        Dim ObjCmd As SqlCommand

        sSql = "UPDATE AnagraficaSubAgente  " & _
        " SET DataLogOut = getdate() " & _
        "    ,isLoggato=0 " & _
        "WHERE id=" & iidUtente
        Try
            'Lettura della Stringa di Connessione
            sCnnString = _StringheDiConnessione.StringaDati
            ObjCnn = New SqlConnection
            ObjCnn.ConnectionString = sCnnString

            Try
                If ObjCnn.State = ConnectionState.Closed Then ObjCnn.Open()
            Catch
                Err = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try

            Try
                ObjCmd = ObjCnn.CreateCommand
                ObjCmd.CommandText = sSql
                ObjCmd.Connection = ObjCnn
                ObjCmd.ExecuteNonQuery()
            Finally
                If ObjCnn.State = ConnectionState.Open Then ObjCnn.Close()
            End Try
            Return True
        Catch ex As Exception
            Err = ex.ToString
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Appends every row of the AnagraficaSubAgente table in one database to the same-named table
    ''' in another, both named in full, so both must be reachable through StringaDati. SELECT *
    ''' inserts by position, so the two tables need the same column order and compatible types.
    ''' Existing target rows are kept, and a second run inserts all source rows again, subject to
    ''' the target's constraints.
    ''' </summary>
    Public Function InsertFrom2022(ByRef Err As String) As Boolean
        Dim sSql As String
        Dim ObjCnn As SqlClient.SqlConnection
        Dim sCnnString As String
        Dim ObjCmd As SqlCommand

        sSql = "INSERT INTO dbObtaFen_2023.dbo.AnagraficaSubAgente " & vbCrLf & _
               " SELECT * FROM dbObtaFen_2022.dbo.AnagraficaSubAgente"

        Try
            'Lettura della Stringa di Connessione
            sCnnString = _StringheDiConnessione.StringaDati
            ObjCnn = New SqlConnection
            ObjCnn.ConnectionString = sCnnString

            Try
                If ObjCnn.State = ConnectionState.Closed Then ObjCnn.Open()
            Catch
                Err = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try

            Try
                ObjCmd = ObjCnn.CreateCommand
                ObjCmd.CommandText = sSql
                ObjCmd.Connection = ObjCnn
                ObjCmd.ExecuteNonQuery()
            Finally
                If ObjCnn.State = ConnectionState.Open Then ObjCnn.Close()
            End Try
            Return True
        Catch ex As Exception
            Err = ex.ToString
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Elimina FISICAMENTE il record di iClasse.Id; per archiviarlo usare isdeleted
    ''' </summary>
    Public Function _DeleteRow(ByVal iClasse As TBL_ANAGRAFICA_SUBAGENTE, _
                       ByRef iErr As String) As Boolean

        Dim sSQL As String
        Dim sCnnString As String

        ' The only statement in this class whose value travels as a parameter, @Id, rather than
        ' inside the text. An id with no matching row deletes nothing and returns True.
        sSQL = " Delete From AnagraficaSubAgente Where Id = @Id "

        Try

            sCnnString = _StringheDiConnessione.StringaDati

            Dim sqlConnection1 As New SqlConnection
            sqlConnection1.ConnectionString = sCnnString


            Try
                If sqlConnection1.State = ConnectionState.Closed Then sqlConnection1.Open()
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try


            Try
                Dim cmd As SqlCommand = sqlConnection1.CreateCommand
                cmd.CommandText = sSQL
                cmd.Parameters.AddWithValue("@Id", iClasse.Id)
                cmd.Connection = sqlConnection1
                cmd.ExecuteNonQuery()
            Finally
                If sqlConnection1.State <> ConnectionState.Closed Then sqlConnection1.Close()
            End Try

            Return True

        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Sets isDeleted to 1 when iFlagStoricizza is True and to 0 otherwise, for iClasse.Id only.
    ''' Rows set to 1 then drop out of GetRecord and GetRecordconZonario when iEscludiStoricizzati
    ''' is True, and always out of GetRecordByCodiceMeccanografico; setting 0 brings them back.
    ''' </summary>
    Public Function _StoricizzaRipristinaRowById(ByVal iClasse As TBL_ANAGRAFICA_SUBAGENTE, _
                                                 ByVal iFlagStoricizza As Boolean, _
                                          ByRef iErr As String) As Boolean


        Dim sSQL As String
        Dim sCnnString As String

        sSQL = " Update AnagraficaSubAgente    " & _
               " Set isDeleted=" & IIf(iFlagStoricizza, 1, 0) & _
               " Where Id = " & iClasse.Id

        Try

            sCnnString = _StringheDiConnessione.StringaDati

            Dim sqlConnection1 As New SqlConnection
            sqlConnection1.ConnectionString = sCnnString


            Try
                If sqlConnection1.State = ConnectionState.Closed Then sqlConnection1.Open()
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try


            Try
                Dim cmd As SqlCommand = sqlConnection1.CreateCommand
                cmd.CommandText = sSQL
                cmd.Connection = sqlConnection1
                cmd.ExecuteNonQuery()
            Finally
                If sqlConnection1.State <> ConnectionState.Closed Then sqlConnection1.Close()
            End Try

            Return True

        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Runs the same statement as the overload above, taking a plain id instead of the object, so
    ''' the two must change together.
    ''' </summary>
    Public Function _StoricizzaRipristinaRowById(ByVal iid As Integer, _
                                                 ByVal iFlagStoricizza As Boolean, _
                                          ByRef iErr As String) As Boolean


        Dim sSQL As String
        Dim sCnnString As String

        sSQL = " Update AnagraficaSubAgente    " & _
               " Set isDeleted=" & IIf(iFlagStoricizza, 1, 0) & _
               " Where Id = " & iid

        Try

            sCnnString = _StringheDiConnessione.StringaDati

            Dim sqlConnection1 As New SqlConnection
            sqlConnection1.ConnectionString = sCnnString


            Try
                If sqlConnection1.State = ConnectionState.Closed Then sqlConnection1.Open()
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try


            Try
                Dim cmd As SqlCommand = sqlConnection1.CreateCommand
                cmd.CommandText = sSQL
                cmd.Connection = sqlConnection1
                cmd.ExecuteNonQuery()
            Finally
                If sqlConnection1.State <> ConnectionState.Closed Then sqlConnection1.Close()
            End Try

            Return True

        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try

    End Function


End Class
End Namespace
