Namespace Query.GALTADEX_OVH.GALTADEX.CNF
    ''' <summary>
    ''' Each Get...DaAggiornare method counts the GALTADEX_CNF_AGGIORNAAGENZIE rows for one agency
    ''' that have one Aggiorna flag set to 1. Each _UPDATERowByIdAGENZIA method rewrites one of
    ''' those flags. Five flags are counted here, but only the Mandati, SediScolastiche, Docenti and
    ''' MaterieMinisteriali flags are written; AggiornaTemplateGriglia is only read. The counts
    ''' filter on IDAGENZIAANARPE and the updates filter on idAgenziaAlnerel, so the id passed must
    ''' fit the column the chosen method uses.
    ''' </summary>
    Public Class GALTADEX_CNF_AGGIORNAAGENZIE
        ''' <summary>
        ''' Returns how many of the agency's rows have AggiornaMandati=1. The id is an Integer
        ''' joined into the text, so an id of 37 gives "WHERE IDAGENZIAANARPE =37   And
        ''' AggiornaMandati=1".
        ''' </summary>
        Public Function GetMandatiDaAggiornare(ByVal IdAgenziaAlnerel As Integer, ByVal iIdAnnoSociale As Integer, iFlagtest As Boolean,
                                          ByRef iErr As String) As Integer
            Dim iStrErr As String = ""
            Dim strSql$ = "Select Count (*)   " &
                                "FROM GALTADEX_CNF_AGGIORNAAGENZIE  " &
                                "WHERE IDAGENZIAANARPE =" & IdAgenziaAlnerel & "  " &
                                " And AggiornaMandati=1"
            Try
                ' COUNT(*) always yields one row with one column, so Rows(0).Item(0) holds the
                ' count; the Object cell is converted implicitly to the Integer return type.
                Return Application.Dbbind.PopolaOVH(strSql, iIdAnnoSociale, iFlagtest, iStrErr).Rows(0).Item(0)
            Catch ex As Exception
                iStrErr = ex.Message.ToString
                ' Nothing in an Integer function becomes 0, so to the caller a failed query looks
                ' the same as a count of zero.
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Same steps as GetMandatiDaAggiornare, but this one counts rows with
        ''' AggiornaTemplateGriglia=1.
        ''' </summary>
        Public Function GetGriglieDaAggiornare(ByVal IdAgenziaAlnerel As Integer, ByVal iIdAnnoSociale As Integer, iFlagtest As Boolean,
                                                 ByRef iErr As String) As Integer
            Dim iStrErr As String = ""
            Dim strSql$ = "Select Count (*)   " &
                                "FROM GALTADEX_CNF_AGGIORNAAGENZIE  " &
                                "WHERE IDAGENZIAANARPE =" & IdAgenziaAlnerel & "  " &
                                " And AggiornaTemplateGriglia=1"
            Try
                Return Application.Dbbind.PopolaOVH(strSql, iIdAnnoSociale, iFlagtest, iStrErr).Rows(0).Item(0)
            Catch ex As Exception
                iStrErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Builds a report of adoption counts summed per agency name (RagSoc) and editor siglum
        ''' (SIGLA). It counts GALTADEX_CNF_STATISTICHE_ADOZIONALI rows for the schools of one
        ''' CodSede, grouped by editor code and province, then matches them to RaggDistrProm rows by
        ''' editor code and ZONA. iTipScu must not be Nothing, because its Trim below runs outside
        ''' the Try and the exception would reach the caller.
        ''' </summary>
        Public Function GetStatisticheRaggDistrProm(ByVal iCodSede As String, ByVal iIdAnnoSociale As Integer, ByVal iStrFilter$, ByVal iTipScu As String, ByRef iErr As String) As DataTable
            Dim iStrErr As String = ""
            Dim strSql$ = ""
            ' Only the exact string 'E', quoted, takes this branch; a list such as 'E','M' or an
            ' empty string uses the else branch. The value already carries its SQL quotes.
            If iTipScu = "'E'" Then
                ' The quotes in iCodSede are doubled so the value stays inside its SQL literal;
                ' iCodSede O'X becomes 'O''X'.
                strSql$ = "SELECT   RagSoc,TStastische.SIGLA, sum(c) Somma  " & vbCrLf &
                                    "  from RaggDistrProm " & vbCrLf &
                                    "  inner join (" & vbCrLf &
                        vbTab & vbTab & vbTab & "   Select A.*, isnull(TEditori.CODED,a.coded) CodEditore,isnull(TEditori.CODEDALT,a.coded) CodALtEditore,TEditori.SIGLA  " & vbCrLf &
                        vbTab & vbTab & vbTab & "     from ( " & vbCrLf &
                        vbTab & vbTab & vbTab & "     Select coded,Province.Provincia,count(*) c  " & vbCrLf &
                        vbTab & vbTab & vbTab & vbTab & "  from GALTADEX_CNF_STATISTICHE_ADOZIONALI  " & vbCrLf &
                        vbTab & vbTab & vbTab & vbTab & " inner join Province on Province.IDProvincia=GALTADEX_CNF_STATISTICHE_ADOZIONALI.idprovincia " & vbCrLf &
                        vbTab & vbTab & vbTab & vbTab & " where codscuola in (select CodScuola  " & vbCrLf &
                        vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "   from Scuole " & vbCrLf &
                        "                                    where CodSede='" & Replace(iCodSede, "'", "''") & "' ) " & vbCrLf
                ' iStrFilter is added verbatim as an extra predicate of the inner WHERE. It must
                ' be valid SQL over the statistics and Province columns, and the caller must have
                ' escaped it.
                If Not String.IsNullOrEmpty(iStrFilter) Then
                    strSql$ = strSql & " And " & iStrFilter & vbCrLf
                End If
                ' The left join maps an alternate editor code to its main code. Say the statistics
                ' have coded 905 and Editori has CODED 5 with CODEDALT 905: CodEditore becomes 5
                ' and CodALtEditore becomes 905, so RaggDistrProm rows with CODED 5 or 905 in the
                ' same ZONA both match. With no Editori row, both fall back to a.coded and SIGLA
                ' is NULL.
                strSql$ = strSql & "     Group by coded,Province.Provincia) A " & vbCrLf &
                        " left join (Select CODED,CODEDALT,SIGLA  from Editori where CODEDALT>0) TEditori on A.coded=TEditori.CODEDALT) TStastische on ( (RaggDistrProm.CODED=TStastische.CodEditore OR RaggDistrProm.CODED=TStastische.CodALtEditore) " & vbCrLf &
                        "                                                                                                           and RaggDistrProm.ZONA=TStastische.Provincia)"
            Else
                ' In this branch codes match exactly: a statistic joins only RaggDistrProm rows
                ' with the same CODED and ZONA.
                strSql$ = "SELECT   RagSoc,Teditore.SIGLA, sum(c) Somma  " & vbCrLf &
                                    "  from RaggDistrProm " & vbCrLf &
                                    "  inner join (" & vbCrLf &
                            "   Select coded,Province.Provincia,count(*) c " & vbCrLf &
                            "     from GALTADEX_CNF_STATISTICHE_ADOZIONALI " & vbCrLf &
                            "     inner join Province on Province.IDProvincia=GALTADEX_CNF_STATISTICHE_ADOZIONALI.idprovincia" & vbCrLf &
                            "     where codscuola in (select CodScuola from Scuole" & vbCrLf &
                            "     where CodSede='" & Replace(iCodSede, "'", "''") & "' ) " & vbCrLf
                If Not String.IsNullOrEmpty(iStrFilter) Then
                    strSql$ = strSql & " And " & iStrFilter & vbCrLf
                End If

                ' The inner join with Editori drops any row whose editor code is not in Editori,
                ' unlike the left join in the 'E' branch.
                strSql$ = strSql & "     Group by coded,Province.Provincia) TStastische on ( RaggDistrProm.CODED=TStastische.coded and RaggDistrProm.ZONA=TStastische.Provincia)" & vbCrLf &
                                        " INNER JOIN (select coded ,sigla  From Editori) Teditore on Teditore.CODED=RaggDistrProm.CODED "
            End If
            ' Both branches end here. The inner join keeps only rows whose CODICE exists in
            ' AgenzieAlnerel, and only rows with DISPRO='p' are counted.
            strSql$ = strSql & "    inner join AgenzieAlnerel on AgenzieAlnerel.Codice=RaggDistrProm.CODICE" & vbCrLf &
                "    Where RaggDistrProm.DISPRO='p'" & vbCrLf
            ' iTipScu goes into IN (...) verbatim, so it must be a quoted list such as 'E','M'; a
            ' blank value skips the TIPSCU filter and keeps every type.
            If iTipScu.Trim.Length > 0 Then
                strSql$ = strSql & " And RaggDistrProm.TIPSCU in (" & iTipScu & ")"
            End If

            ' SIGLA comes from TStastische or Teditore, depending on the branch. Grouping sums c
            ' across provinces and codes that map to the same agency and siglum.
            strSql$ = strSql & "   Group by RagSoc,SIGLA" & vbCrLf &
            "   order by RagSoc"
            Try
                ' The test flag is always passed as False, because this method has no parameter
                ' for it.
                Return Application.Dbbind.PopolaOVH(strSql, iIdAnnoSociale, False, iStrErr)
            Catch ex As Exception
                iStrErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Counts the agency's rows with AggiornaSediScolastiche=1; the error handling and
        ''' zero-on-failure are the same as in GetMandatiDaAggiornare.
        ''' </summary>
        Public Function GetSediScolasticheDaAggiornare(ByVal IdAgenziaAlnerel As Integer, ByVal iIdAnnoSociale As Integer, iFlagtest As Boolean,
                                            ByRef iErr As String) As Integer
            Dim iStrErr As String = ""
            Dim strSql$ = "SELECT Count (*) " &
                                        "  FROM GALTADEX_CNF_AGGIORNAAGENZIE" &
                                        "  WHERE IDAGENZIAANARPE =" & IdAgenziaAlnerel & "  " &
                                        " And AggiornaSediScolastiche=1"
            Try
                Return Application.Dbbind.PopolaOVH(strSql, iIdAnnoSociale, iFlagtest, iStrErr).Rows(0).Item(0)
            Catch ex As Exception
                iStrErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Counts the agency's rows with AggiornaDocenti=1, by the same steps as the other counts.
        ''' </summary>
        Public Function GetDocentiDaAggiornare(ByVal IdAgenziaAlnerel As Integer, ByVal iIdAnnoSociale As Integer, iFlagtest As Boolean,
                                            ByRef iErr As String) As Integer
            Dim iStrErr As String = ""
            Dim strSql$ = "SELECT Count (*) " &
                                        "  FROM GALTADEX_CNF_AGGIORNAAGENZIE" &
                                        "  WHERE IDAGENZIAANARPE =" & IdAgenziaAlnerel & "  " &
                                        " And AggiornaDocenti=1"
            Try
                Return Application.Dbbind.PopolaOVH(strSql, iIdAnnoSociale, iFlagtest, iStrErr).Rows(0).Item(0)
            Catch ex As Exception
                iStrErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Counts the agency's rows with AggiornaMaterieMinisteriali=1, by the same steps as the
        ''' other counts.
        ''' </summary>
        Public Function GetMaterieMinisterialiDaAggiornare(ByVal IdAgenziaAlnerel As Integer, ByVal iIdAnnoSociale As Integer, iFlagtest As Boolean,
                                         ByRef iErr As String) As Integer
            Dim iStrErr As String = ""
            Dim strSql$ = "SELECT Count (*) " &
                                        "  FROM GALTADEX_CNF_AGGIORNAAGENZIE" &
                                        "  WHERE IDAGENZIAANARPE =" & IdAgenziaAlnerel & "  " &
                                        " And AggiornaMaterieMinisteriali=1"
            Try
                Return Application.Dbbind.PopolaOVH(strSql, iIdAnnoSociale, iFlagtest, iStrErr).Rows(0).Item(0)
            Catch ex As Exception
                iStrErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Sets AggiornaMandati for the agency's rows and returns True once the statement has run,
        ''' even when no row has that idAgenziaAlnerel. The affected-row count is ignored.
        ''' </summary>
        Public Function _UPDATERowByIdAGENZIA_Mandati(ByVal idAgenzia As Integer, ByVal iAnnoSociale As Integer, iFlagTest As Boolean, ByVal IFlagScaricato As Boolean, ByRef iErr As String) As Boolean
            ' IIf maps True to 0 and False to 1. For idAgenzia 12 and True, the statement is "Set
            ' AggiornaMandati= 0  Where idAgenziaAlnerel=12".
            Dim strsql As String = " update  GALTADEX_CNF_AGGIORNAAGENZIE    " &
                                     " Set AggiornaMandati= " & IIf(IFlagScaricato, 0, 1) & "  Where idAgenziaAlnerel=" & idAgenzia
            Dim ClsSQLConnection As New SqlClient.SqlConnection
            Try
                ' The connection string depends on the social year and the test flag, so the
                ' update hits the same database that the counts read for the same arguments.
                Dim strConnessione As String = Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
                ClsSQLConnection.ConnectionString = strConnessione
                ' Only a failure to open is caught here; it replaces iErr with a fixed Italian
                ' message and returns False without running the update.
                Try
                    If ClsSQLConnection.State = ConnectionState.Closed Then
                        ClsSQLConnection.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try
                ' The command runs without a transaction, so all matching rows are changed in one
                ' statement or none are.
                Dim SQLCmd As SqlClient.SqlCommand = ClsSQLConnection.CreateCommand
                SQLCmd.CommandText = strsql
                SQLCmd.Connection = ClsSQLConnection
                SQLCmd.ExecuteNonQuery()
                ' Closing here releases the connection on success; the catch below closes it on
                ' any later failure.
                If ClsSQLConnection.State <> ConnectionState.Closed Then
                    ClsSQLConnection.Close()
                End If
                Return True
            Catch ex As Exception
                ' Any other exception, from building the connection string or from the update,
                ' closes the connection and puts the full exception text into iErr.
                If ClsSQLConnection.State <> ConnectionState.Closed Then ClsSQLConnection.Close()
                iErr = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Same steps as _UPDATERowByIdAGENZIA_Mandati, applied to AggiornaSediScolastiche.
        ''' </summary>
        Public Function _UPDATERowByIdAGENZIA_Sediscolastiche(ByVal idAgenzia As Integer, ByVal iAnnoSociale As Integer, iFlagTest As Boolean, ByVal IFlagScaricato As Boolean, ByRef iErr As String) As Boolean
            Dim strsql As String = " update  GALTADEX_CNF_AGGIORNAAGENZIE    " &
                                     " Set AggiornaSediScolastiche= " & IIf(IFlagScaricato, 0, 1) & "  Where idAgenziaAlnerel=" & idAgenzia
            Dim ClsSQLConnection As New SqlClient.SqlConnection
            Try
                Dim strConnessione As String = Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
                ClsSQLConnection.ConnectionString = strConnessione
                Try
                    If ClsSQLConnection.State = ConnectionState.Closed Then
                        ClsSQLConnection.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try
                Dim SQLCmd As SqlClient.SqlCommand = ClsSQLConnection.CreateCommand
                SQLCmd.CommandText = strsql
                SQLCmd.Connection = ClsSQLConnection
                SQLCmd.ExecuteNonQuery()
                If ClsSQLConnection.State <> ConnectionState.Closed Then
                    ClsSQLConnection.Close()
                End If
                Return True
            Catch ex As Exception
                If ClsSQLConnection.State <> ConnectionState.Closed Then ClsSQLConnection.Close()
                iErr = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Same steps as _UPDATERowByIdAGENZIA_Mandati, applied to AggiornaDocenti.
        ''' </summary>
        Public Function _UPDATERowByIdAgenzia_Docenti(ByVal idAgenzia As Integer, ByVal iAnnoSociale As Integer, iFlagTest As Boolean, ByVal IFlagScaricato As Boolean, ByRef iErr As String) As Boolean
            Dim strsql As String = " update  GALTADEX_CNF_AGGIORNAAGENZIE    " &
                                     " Set AggiornaDocenti= " & IIf(IFlagScaricato, 0, 1) & "  Where idAgenziaAlnerel=" & idAgenzia
            Dim ClsSQLConnection As New SqlClient.SqlConnection
            Try
                Dim strConnessione As String = Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
                ClsSQLConnection.ConnectionString = strConnessione
                Try
                    If ClsSQLConnection.State = ConnectionState.Closed Then
                        ClsSQLConnection.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try
                Dim SQLCmd As SqlClient.SqlCommand = ClsSQLConnection.CreateCommand
                SQLCmd.CommandText = strsql
                SQLCmd.Connection = ClsSQLConnection
                SQLCmd.ExecuteNonQuery()
                If ClsSQLConnection.State <> ConnectionState.Closed Then
                    ClsSQLConnection.Close()
                End If
                Return True
            Catch ex As Exception
                If ClsSQLConnection.State <> ConnectionState.Closed Then ClsSQLConnection.Close()
                iErr = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Same steps as _UPDATERowByIdAGENZIA_Mandati, applied to the aggiornamaterieministeriali
        ''' column.
        ''' </summary>
        Public Function _UPDATERowByIdAgenzia_MaterieMinisteriali(ByVal idAgenzia As Integer, ByVal iAnnoSociale As Integer, iFlagTest As Boolean, ByVal IFlagScaricato As Boolean, ByRef iErr As String) As Boolean
            Dim strsql As String = " update  GALTADEX_CNF_AGGIORNAAGENZIE    " &
                                     " Set aggiornamaterieministeriali= " & IIf(IFlagScaricato, 0, 1) & "  Where idAgenziaAlnerel=" & idAgenzia
            Dim ClsSQLConnection As New SqlClient.SqlConnection
            Try
                Dim strConnessione As String = Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
                ClsSQLConnection.ConnectionString = strConnessione
                Try
                    If ClsSQLConnection.State = ConnectionState.Closed Then
                        ClsSQLConnection.Open()
                    End If
                Catch
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try
                Dim SQLCmd As SqlClient.SqlCommand = ClsSQLConnection.CreateCommand
                SQLCmd.CommandText = strsql
                SQLCmd.Connection = ClsSQLConnection
                SQLCmd.ExecuteNonQuery()
                If ClsSQLConnection.State <> ConnectionState.Closed Then
                    ClsSQLConnection.Close()
                End If
                Return True
            Catch ex As Exception
                If ClsSQLConnection.State <> ConnectionState.Closed Then ClsSQLConnection.Close()
                iErr = ex.ToString
                Return False
            End Try
        End Function
    End Class
End Namespace
