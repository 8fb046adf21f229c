Imports CALRIRIA.DATABASE.Query
Imports CALRIRIA.DATABASE.Mapping.DATI
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL


Namespace Query.DATI.TBL
''' <summary>
''' Holds no state of its own. Each method builds one SQL statement as text from its arguments and
''' runs it against the SediScolastiche table. The read methods hand their SQL to Dbbind.PopolaDATI
''' and get back a DataTable. The write methods open their own SqlConnection from StringaDati. Every
''' method reports a failure through its ByRef error string, and returns Nothing or False.
''' </summary>
Public Class SediScolastiche


    ''' <summary>
    ''' Returns the sedi joined to their comune and provincia, each with two teacher counts. Only
    ''' the filters that iClasse actually sets are added, so a default iClasse plus empty iSubQuery
    ''' and iOrderBy returns every joined row. An exception from PopolaDATI gives Nothing and puts
    ''' the message in iErr.
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As TBL_SediScolastiche, ByVal iAnnoEsercizio As Integer, ByVal iSubQuery As String, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim sSql As String

        ' The ISNULL wrappers give callers a fixed value instead of NULL: 1 for ScuolaStatale, and
        ' 0 for SeggioElettorale, xAlnerel, XDocenti and SabatoChiuso.
        sSql = "SELECT [CodSede],[NomeSede],[Indirizzo],[Frazione],SediScolastiche.[Cap]," & vbCrLf
        sSql = sSql & "       Comuni.Comune,Province.Provincia,SediScolastiche.idcomune,SediScolastiche.IdProvincia," & vbCrLf
        sSql = sSql & "       SediScolastiche.[IdRegione],[Telefono],[Telefono2],[Fax],[EmailIstituzionale],[Email],[SeVar],[DataVariazione] " & vbCrLf
        sSql = sSql & "      ,[Distretto],[xSocio],[TipoScuola],isnull([ScuolaStatale],1) ScuolaStatale,[Preside],[VicePreside] " & vbCrLf
        sSql = sSql & "      ,[Bibliotecario],[XSezioni],[XAlunni],isnull([SeggioElettorale],0) SeggioElettorale,[SantoPatrono] " & vbCrLf
        sSql = sSql & "      ,[PartitaIva],isnull([xAlnerel],0) xAlnerel,isnull([XDocenti],0) XDocenti,[DescSperimentazione],[NoteAStampa] " & vbCrLf
        sSql = sSql & "      ,[NoteInterne],isnull([SabatoChiuso],0) SabatoChiuso,[FoglioScuola],[Sito],[OraMattinoInizio] " & vbCrLf
        sSql = sSql & "      ,[OraMattinoFine],[OraMattinoIntInizio],[OraMattinoIntFine],[OraPomeriggioInizio] " & vbCrLf
        sSql = sSql & "      ,[OraPomeriggioFine],[OraPomeriggioIntInizio],[OraPomeriggioIntFine] " & vbCrLf
        sSql = sSql & "      ,[codForteSistema],[DescTipoIstituto],[DescCaratteristica],[CodIstitutoRif] " & vbCrLf
        sSql = sSql & "      ,[CodMecc1112],[AlunniOrgDiritto],[ClassiOrgFatto],[xUsoInterno] " & vbCrLf
        sSql = sSql & "      ,SediScolastiche.DataIns,SediScolastiche.Datamod" & vbCrLf
        sSql = sSql & "      ,ISNULL(T_CONTADOC.CONTA_DOC,0) CONTA_DOC " & vbCrLf
        sSql = sSql & "      ,ISNULL(T_CONTADOC_TOT.CONTA_DOC,0) CONTA_DOC_TOT " & vbCrLf
        ' These are inner joins, so a sede is left out when its IdComune has no Comuni row. It is
        ' also left out when its own IdProvincia differs from the province of its comune.
        sSql = sSql & "  from SediScolastiche INNER JOIN comuni ON comuni.IDComune=SediScolastiche.IdComune" & vbCrLf
        sSql = sSql & "                       INNER JOIN Province ON Province.IDProvincia=Comuni.IDProvincia And " & vbCrLf
        sSql = sSql & "                                              SediScolastiche.IdProvincia=Comuni.IdProvincia   " & vbCrLf


        ' This derived table counts teachers per Codsede_Scuole. It first collapses rows to
        ' distinct (sede, docente, datamod) combinations, so repeated mapping rows for one docente
        ' at one sede count once. A docente with no mapping row gets a NULL Codsede_Scuole, which
        ' never joins to a sede.
        sSql = sSql & "                       LEFT JOIN ( " & vbCrLf
        sSql = sSql & "                       SELECT COUNT(*) CONTA_DOC ,A.Codsede_Scuole 													" & vbCrLf
        sSql = sSql & "                       FROM (                                                                                      " & vbCrLf
        sSql = sSql & "	                     select Tbl_DocenteMappa.Codsede_Scuole,Tbl_DocenteMappa.CODICE_DOCENTI,Tbl_Docente.datamod " & vbCrLf
        sSql = sSql & "	                       from Tbl_Docente LEFT OUTER JOIN                                                         " & vbCrLf
        sSql = sSql & "	                    		Tbl_DocenteMappa ON Tbl_Docente.CODICE= Tbl_DocenteMappa.Codice_Docenti             " & vbCrLf
        ' The cutoff is built as text from the year. For example, iAnnoEsercizio 2023 gives
        ' '01/07/2023'. SQL Server reads that literal according to the session's date format
        ' settings.
        sSql = sSql & "	                      where Tbl_Docente.datamod>'01/07/" & iAnnoEsercizio & "'" & vbCrLf
        sSql = sSql & "	                      group by Tbl_DocenteMappa.Codsede_Scuole,CODICE_DOCENTI,Tbl_Docente.datamod) A            " & vbCrLf
        sSql = sSql & "	                      GROUP BY Codsede_Scuole                                                                   " & vbCrLf
        ' This is a LEFT JOIN, so a sede with no matching teachers still appears, and the ISNULL
        ' above turns its missing count into 0.
        sSql = sSql & "	                       )  T_CONTADOC ON SediScolastiche.CodSede= T_CONTADOC.Codsede_Scuole                      " & vbCrLf


        ' This is the same count as T_CONTADOC but without the datamod cutoff. For any sede,
        ' CONTA_DOC_TOT is therefore never smaller than CONTA_DOC.
        sSql = sSql & "                       LEFT JOIN ( " & vbCrLf
        sSql = sSql & "                       SELECT COUNT(*) CONTA_DOC ,A.Codsede_Scuole 													" & vbCrLf
        sSql = sSql & "                       FROM (                                                                                      " & vbCrLf
        sSql = sSql & "	                     select Tbl_DocenteMappa.Codsede_Scuole,Tbl_DocenteMappa.CODICE_DOCENTI,Tbl_Docente.datamod " & vbCrLf
        sSql = sSql & "	                       from Tbl_Docente LEFT OUTER JOIN                                                         " & vbCrLf
        sSql = sSql & "	                    		Tbl_DocenteMappa ON Tbl_Docente.CODICE= Tbl_DocenteMappa.Codice_Docenti             " & vbCrLf
        sSql = sSql & "	                      group by Tbl_DocenteMappa.Codsede_Scuole,CODICE_DOCENTI,Tbl_Docente.datamod) A            " & vbCrLf
        sSql = sSql & "	                      GROUP BY Codsede_Scuole                                                                   " & vbCrLf
        sSql = sSql & "	                       )  T_CONTADOC_TOT ON SediScolastiche.CodSede= T_CONTADOC_TOT.Codsede_Scuole              " & vbCrLf


        ' The constant true condition lets every optional filter below start with " And", whether
        ' or not an earlier filter was added.
        sSql = sSql & "where 1=1 " & vbCrLf

        ' A value of zero or below skips the filter. For example, IdRegione = 0 returns sedi of
        ' every region.
        sSql = sSql + IIf(iClasse.IdRegione > 0, " And IDRegione=" & iClasse.IdRegione, "")
        sSql = sSql + IIf(iClasse.IdComune > 0, " And IdComune=" & iClasse.IdComune, "")
        sSql = sSql + IIf(iClasse.IdProvincia > 0, " And IdProvincia=" & iClasse.IdProvincia, "")
        ' CodSede is trimmed only for the emptiness test. The value itself is compared untrimmed,
        ' with its quotes doubled. Because this line sits outside the Try, a Nothing CodSede
        ' throws to the caller instead of filling iErr.
        sSql = sSql + IIf(iClasse.CodSede.Trim.Length > 0, " And CodSede='" & Replace(iClasse.CodSede, "'", "''") & "'", "")
        If Not iSubQuery.Trim.Length = 0 Then
            ' The check is a case-insensitive substring test for "AND". For example, "XSocio=1"
            ' becomes " AND XSocio=1". Any text that already contains those three letters anywhere
            ' is appended exactly as given.
            If iSubQuery.Trim.ToUpper.Contains("AND") = False Then iSubQuery = " AND " & iSubQuery & vbCrLf
            sSql = sSql & " " & iSubQuery
        End If
        ' The ORDER BY clause must come after every WHERE fragment, so it is appended last and
        ' taken verbatim.
        If Not iOrderBy.Trim.Length = 0 Then
            sSql = sSql & " Order By " & iOrderBy
        End If
        Try
            ' Errors that PopolaDATI reports by itself arrive through iErr. Thrown exceptions are
            ' caught below and also end up in iErr.
            GetRecord = Query.Application.Dbbind.PopolaDATI(sSql, iErr)
        Catch ex As Exception

            iErr = ex.Message.ToString

            GetRecord = Nothing

        End Try
    End Function



    ''' <summary>
    ''' Returns one row per CodSede that appears more than once. The count column has no alias.
    ''' Nothing is returned and iErr is set if an exception is thrown.
    ''' </summary>
    Public Function GetCodiciDuplicati(ByRef iErr As String) As Datatable
        Dim sSql As String
        sSql = "SELECT  CodSede,Count(*)  FROM SediScolastiche  GROUP BY CODSEDE  HAVING COUNT(*)>1"

        Try
            GetCodiciDuplicati = Query.Application.Dbbind.PopolaDATI(sSql, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetCodiciDuplicati = Nothing
        End Try

    End Function



    ''' <summary>
    ''' iCampi, iWhere, iGroupBy and iOrderBy are inserted verbatim. iWhere is always appended after
    ''' WHERE, so an empty iWhere leaves a bare WHERE, which SQL Server rejects. That error comes
    ''' back through err. GROUP BY is placed before ORDER BY, as SQL requires.
    ''' </summary>
    Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByRef err As String) As DataTable
        Dim sSql As String
        sSql = " SELECT " & iCampi & " FROM  SediScolastiche WHERE " & iWhere
        If iGroupBy.Trim.Length > 0 Then
            sSql = sSql & " Group By " & iGroupBy
        End If
        If iOrderBy.Trim.Length > 0 Then
            sSql = sSql & " Order By " & iOrderBy
        End If
        Try
            GetParametrico = Query.Application.Dbbind.PopolaDATI(sSql, err)
        Catch ex As Exception

            err = ex.Message.ToString

            GetParametrico = Nothing

        End Try
    End Function


    ''' <summary>
    ''' Overwrites the listed address, contact, staff, flag, timetable and note columns of every row
    ''' whose CodSede matches. NomeSede, the comune, provincia and region ids, and the other columns
    ''' are left alone. It returns True even when no row matched, because the ExecuteNonQuery count
    ''' is ignored.
    ''' </summary>
    Public Function _UpdateRow(ByVal iClasse As TBL_SediScolastiche, ByRef iErr As String) As Boolean
        Dim sSql As String

        sSql = "UPDATE [SediScolastiche]"
        ' Each text value has its quotes doubled, then is uppercased and trimmed. The two e-mail
        ' fields and the two note fields skip the uppercasing.
        sSql = sSql & "         SET [Indirizzo] ='" & iClasse.Indirizzo.Replace("'", "''").ToUpper.Trim & "'"
        sSql = sSql & "           ,[Frazione] ='" & iClasse.Frazione.Replace("'", "''").ToUpper.Trim & "'"

        sSql = sSql & "           ,Cap='" & iClasse.Cap.Replace("'", "''").ToUpper.Trim & "'"

        sSql = sSql & "           ,Telefono ='" & iClasse.Telefono.Replace("'", "''").ToUpper.Trim & "'"
        sSql = sSql & "           ,Telefono2 ='" & iClasse.Telefono2.Replace("'", "''").ToUpper.Trim & "'"
        sSql = sSql & "           ,fax ='" & iClasse.Fax.Replace("'", "''").ToUpper.Trim & "'"
        sSql = sSql & "           ,EmailIstituzionale ='" & iClasse.EmailIstituzionale.Replace("'", "''").Trim & "'"
        sSql = sSql & "           ,Email  ='" & iClasse.Email.Replace("'", "''").Trim & "'"
        sSql = sSql & "           ,Sito  ='" & iClasse.Sito.Replace("'", "''").ToUpper.Trim & "'"

        sSql = sSql & "           ,Preside  ='" & iClasse.Preside.Replace("'", "''").ToUpper.Trim & "'"
        sSql = sSql & "           ,VicePreside  ='" & iClasse.VicePreside.Replace("'", "''").ToUpper.Trim & "'"
        sSql = sSql & "           ,SantoPatrono  ='" & iClasse.SantoPatrono.Replace("'", "''").ToUpper.Trim & "'"
        sSql = sSql & "           ,Bibliotecario  ='" & iClasse.Bibliotecario.Replace("'", "''").ToUpper.Trim & "'"
        ' Boolean properties are written as the integers 1 and 0.
        sSql = sSql & "           ,SeggioElettorale=" & IIf(iClasse.SeggioElettorale, 1, 0)
        sSql = sSql & "           ,SabatoChiuso=" & IIf(iClasse.SabatoChiuso, 1, 0)
        sSql = sSql & "           ,FoglioScuola=" & IIf(iClasse.FoglioScuola, 1, 0)
        sSql = sSql & "           ,xUsoInterno=" & IIf(iClasse.xUsoInterno, 1, 0)

        ' The timetable values are concatenated inside quotes using their string form, without
        ' quote doubling.
        sSql = sSql & "           ,OraMattinoInizio='" & iClasse.OraMattinoInizio & "'"
        sSql = sSql & "           ,OraMattinofine='" & iClasse.OraMattinofine & "'"

        sSql = sSql & "           ,OraPomeriggioInizio='" & iClasse.OraPomeriggioInizio & "'"
        sSql = sSql & "           ,OraPomeriggioFine='" & iClasse.OraPomeriggioFine & "'"


        sSql = sSql & "           ,OraMattinoIntInizio='" & iClasse.OraMattinoIntInizio & "'"
        sSql = sSql & "           ,OraMattinoIntFine='" & iClasse.OraMattinoIntFine & "'"


        sSql = sSql & "           ,OraPomeriggioIntInizio='" & iClasse.OraPomeriggioIntInizio & "'"
        sSql = sSql & "           ,OraPomeriggioIntFine='" & iClasse.OraPomeriggioIntFine & "'"
        sSql = sSql & "           ,NoteAStampa  ='" & iClasse.NoteAStampa.Replace("'", "''").Trim & "'"
        sSql = sSql & "           ,NoteInterne  ='" & iClasse.NoteInterne.Replace("'", "''").Trim & "'"

        ' Datamod is taken from the database server's clock, not from the client's clock.
        sSql = sSql & "           ,Datamod=getdate()"


        ' The match is on the untrimmed CodSede. If the code appears more than once, every copy is
        ' updated.
        sSql = sSql & "  WHERE CODSEDE='" & Replace(iClasse.CodSede, "'", "''") & "'"

        ' A new connection is created on every call from StringaDati. If Open fails, the caller
        ' gets a fixed message and False. Any later exception gives the full ex.ToString in iErr,
        ' and the connection is closed on both paths.
        Dim conn As New SqlClient.SqlConnection()
        Try
            Dim Conner As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            conn.ConnectionString = Conner

            Try
                ' A freshly created connection starts Closed, so in practice Open always runs
                ' here.
                If conn.State = ConnectionState.Closed Then
                    conn.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim comm As SqlClient.SqlCommand = conn.CreateCommand
            comm.CommandText = sSql
            comm.Connection = conn
            comm.ExecuteNonQuery()
            If Not conn.State = ConnectionState.Closed Then conn.Close()
            Return True
        Catch ex As Exception
            If conn.State <> ConnectionState.Closed Then conn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Inserts one sede with the listed columns only. Every text field is trimmed, uppercased and
    ''' quote-doubled, including both e-mail fields, unlike _UpdateRow. CodSede keeps its original
    ''' case and spacing. xAlnerel is always 0 and xUsoInterno is always 1.
    ''' </summary>
    Public Function _InsertRow(ByVal iClasse As TBL_SediScolastiche, ByRef iErr As String) As Boolean
        Dim sSql As String
        sSql = "INSERT INTO [SediScolastiche]"
        sSql = sSql & "            ([CodSede]"
        sSql = sSql & "            ,[NomeSede]"
        sSql = sSql & "            ,[Indirizzo]"
        sSql = sSql & "            ,[Frazione]"
        sSql = sSql & "            ,[Cap]"
        sSql = sSql & "            ,[IdComune]"
        sSql = sSql & "            ,[IdProvincia]"
        sSql = sSql & "            ,[IdRegione]"
        sSql = sSql & "            ,[Telefono]"
        sSql = sSql & "            ,[Telefono2]"
        sSql = sSql & "            ,[Fax]"
        sSql = sSql & "            ,[EmailIstituzionale]"
        sSql = sSql & "            ,[Email]"
        sSql = sSql & "            ,[SeVar]"
        sSql = sSql & "            ,[DataVariazione]"
        sSql = sSql & "            ,[Distretto]"
        sSql = sSql & "            ,[xAlnerel]"
        sSql = sSql & "            ,[xUsoInterno])"
        sSql = sSql & "      VALUES"
        sSql = sSql & "            ('" & Replace(iClasse.CodSede, "'", "''") & "'"
        sSql = sSql & "           ,'" & iClasse.NomeSede.Trim.ToUpper.Replace("'", "''") & "'"
        sSql = sSql & "           ,'" & iClasse.Indirizzo.Trim.ToUpper.Replace("'", "''") & "'"
        sSql = sSql & "           ,'" & iClasse.Frazione.Trim.ToUpper.Replace("'", "''") & "'"
        sSql = sSql & "           ,'" & iClasse.Cap.Trim.ToUpper.Replace("'", "''") & "'"
        ' The three ids are written as they are. There is no greater-than-zero check here, unlike
        ' the filters in GetRecord.
        sSql = sSql & "           ," & iClasse.IdComune
        sSql = sSql & "           ," & iClasse.IdProvincia
        sSql = sSql & "           ," & iClasse.IdRegione
        sSql = sSql & "           ,'" & iClasse.Telefono.Trim.ToUpper.Replace("'", "''") & "'"
        sSql = sSql & "           ,'" & iClasse.Telefono2.Trim.ToUpper.Replace("'", "''") & "'"
        sSql = sSql & "           ,'" & iClasse.Fax.Trim.ToUpper.Replace("'", "''") & "'"
        sSql = sSql & "           ,'" & iClasse.EmailIstituzionale.Trim.ToUpper.Replace("'", "''") & "'"
        sSql = sSql & "           ,'" & iClasse.Email.Trim.ToUpper.Replace("'", "''") & "'"
        sSql = sSql & "           ,'" & iClasse.SeVar.Trim.ToUpper.Replace("'", "''") & "'"
        ' A year of 1900 or earlier stores NULL. The default Date value, year 1, falls in this
        ' case. Otherwise the date is written as yyyyMMdd, for example 5 March 2024 becomes
        ' '20240305'. SQL Server reads that format the same way whatever the session language.
        If iClasse.DataVariazione.Year <= 1900 Then
            sSql = sSql & ",Null"
        Else
            sSql = sSql & "           ,'" & iClasse.DataVariazione.ToString("yyyyMMdd") & "'"
        End If

        sSql = sSql & "           ,'" & iClasse.Distretto.Trim.ToUpper.Replace("'", "''") & "'"
        ' These two fixed values fill xAlnerel and xUsoInterno, in the order of the column list.
        sSql = sSql & "           ,0 "

        sSql = sSql & "           ,1 )"
        Dim conn As New SqlClient.SqlConnection()
        Try
            Dim Conner As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            conn.ConnectionString = Conner

            Try
                If conn.State = ConnectionState.Closed Then
                    conn.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim comm As SqlClient.SqlCommand = conn.CreateCommand
            comm.CommandText = sSql
            comm.Connection = conn
            comm.ExecuteNonQuery()
            If Not conn.State = ConnectionState.Closed Then conn.Close()
            Return True
        Catch ex As Exception
            If conn.State <> ConnectionState.Closed Then conn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Deletes every row with the given CodSede. When a code is duplicated, as GetCodiciDuplicati
    ''' can show, all the copies go at once.
    ''' </summary>
    Public Function _DeleteRowByCODICESEDE(ByVal iClasse As TBL_SediScolastiche, ByRef iErr As String) As Boolean
        Dim sSql As String
        sSql = " Delete From SediScolastiche " & _
               " Where CodSede = '" & Replace(iClasse.CodSede, "'", "''") & "'"
        Dim conn As New SqlClient.SqlConnection()
        Try
            Dim Conner As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            conn.ConnectionString = Conner

            Try
                If conn.State = ConnectionState.Closed Then
                    conn.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try

            Dim comm As SqlClient.SqlCommand = conn.CreateCommand
            comm.CommandText = sSql
            comm.Connection = conn
            comm.ExecuteNonQuery()
            If Not conn.State = ConnectionState.Closed Then conn.Close()
            Return True
        Catch ex As Exception
            If conn.State <> ConnectionState.Closed Then conn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The list is placed inside IN (...) verbatim. For example, "12,15" gives "in (12,15)". An
    ''' empty string gives "in ()", which SQL Server rejects, so the method returns False with the
    ''' error.
    ''' </summary>
    Public Function _DeleteRowBy_idProvincia_IN(ByVal Where_idProvincia_IN As String, ByRef iErr As String) As Boolean
        Dim sSql As String
        sSql = " Delete From SediScolastiche " & _
               " Where idProvincia in (" & Where_idProvincia_IN & ") "

        Dim conn As New SqlClient.SqlConnection()
        Try
            Dim Conner As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            conn.ConnectionString = Conner

            Try
                If conn.State = ConnectionState.Closed Then
                    conn.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try

            Dim comm As SqlClient.SqlCommand = conn.CreateCommand
            comm.CommandText = sSql
            comm.Connection = conn
            comm.ExecuteNonQuery()
            If Not conn.State = ConnectionState.Closed Then conn.Close()
            Return True
        Catch ex As Exception
            If conn.State <> ConnectionState.Closed Then conn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The province filter is always applied, and the comune filter only when idComune is above
    ''' zero. For example, (0, 7) deletes every sede in province 7, while (42, 7) deletes only the
    ''' sedi of comune 42 in province 7.
    ''' </summary>
    Public Function _DeleteRowBy_IdComuneEIdProvincia(ByVal idComune As Integer, ByVal idProvincia As Integer, ByRef iErr As String) As Boolean
        Dim sSql As String
        sSql = " Delete From SediScolastiche " & _
               " Where idProvincia = " & idProvincia
        sSql = sSql + IIf(idComune > 0, " and idcomune=" & idComune, "")

        Dim conn As New SqlClient.SqlConnection()
        Try
            Dim Conner As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            conn.ConnectionString = Conner

            Try
                If conn.State = ConnectionState.Closed Then
                    conn.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try

            Dim comm As SqlClient.SqlCommand = conn.CreateCommand
            comm.CommandText = sSql
            comm.Connection = conn
            comm.ExecuteNonQuery()
            If Not conn.State = ConnectionState.Closed Then conn.Close()
            Return True
        Catch ex As Exception
            If conn.State <> ConnectionState.Closed Then conn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes the sedi whose CodSede appears in dtInsert. It creates a work table, bulk-loads
    ''' dtInsert into it, deletes through a join on that table, and then drops it. The steps must
    ''' run in that order because the DELETE reads the loaded table.
    ''' </summary>
    Public Function _DeleteRowBy_conTabellaSWP(ByVal dtInsert As DataTable, ByRef iErr As String) As Boolean
        Dim sSql As String
        Dim sNomeTabella As String
        Dim Esegui As New Query.Application.EseguiComando

        ' Each step signals failure only by leaving text in iErr, so iErr is cleared before each
        ' step is checked.
        iErr = ""
        ' The name comes from the local clock down to the second. For example, 5 March 2024 at
        ' 14:07:09 gives SWP_05032024140709. Two calls in the same second produce the same name,
        ' so the second CREATE fails and that call returns False.
        sNomeTabella = "SWP_" & Now.ToString("ddMMyyyy") & Now.ToString("HHmmss")
        sSql = "Create table " & sNomeTabella & " (codice Varchar(100))"
        Esegui.EseguiScript(sSql, iErr)
        If Not String.IsNullOrEmpty(iErr) Then Return False
        iErr = ""
        ' If loading fails, the table is dropped using a separate error variable. That keeps the
        ' load error in iErr for the caller.
        Query.Application.Dbbind.InsertMassivo(dtInsert, sNomeTabella, iErr)
        If Not String.IsNullOrEmpty(iErr) Then
            Dim ErrDrop As String = ""
            Esegui.EseguiScript("Drop table " & sNomeTabella, ErrDrop)
            Return False
        End If

        ' The inner join deletes only sedi whose codsede equals a loaded codice. Codes with no
        ' matching sede are ignored.
        sSql = "delete T  from  SediScolastiche T " & _
               " inner join  " & sNomeTabella & " S on T.codsede=S.codice"

        Dim conn As New SqlClient.SqlConnection()
        Try
            Dim Conner As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            conn.ConnectionString = Conner

            Try
                If conn.State = ConnectionState.Closed Then
                    conn.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try

            Dim comm As SqlClient.SqlCommand = conn.CreateCommand
            comm.CommandText = sSql
            comm.Connection = conn
            ' The Finally block closes the connection and drops the work table whether or not the
            ' DELETE threw.
            Try
                comm.ExecuteNonQuery()
            Finally
                If Not conn.State = ConnectionState.Closed Then conn.Close()
                sSql = "Drop table " & sNomeTabella
                ' The drop writes into iErr. After a successful delete, the method can therefore
                ' return True with a non-empty iErr if the drop failed. If the delete threw, the
                ' outer Catch replaces iErr with the exception text.
                Esegui.EseguiScript(sSql, iErr)
            End Try
            Return True
        Catch ex As Exception
            If conn.State <> ConnectionState.Closed Then conn.Close()
            iErr = ex.ToString
            Return False
        End Try

    End Function


End Class
End Namespace
