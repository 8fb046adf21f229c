Namespace Query.DATI.TBL
''' <summary>
''' Builds SQL text for the Libri table and its joins. Reads go through
''' Application.Dbbind.PopolaDATI, while the three write methods open their own SqlConnection. Every
''' method reports problems through the ByRef iErr string instead of letting the exception reach the
''' caller.
''' </summary>
Public Class Libri
    ''' <summary>
    ''' Selects every listed column of every Libri row. The trailing WHERE 1=1 has no further
    ''' conditions after it.
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As Mapping.DATI.TBL.TBL_Libri, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable

        Dim lSQL As String

        ' The column order here matches the column list in _InsertNewRow, so a column added to the
        ' table should be added in the same position in both.
        lSQL = "" &
"SELECT " &
"  Data," &
"  UTENTE," &
"  ANN," &
"  CDPAR," &
"  CODAGG," &
"  AUTORE," &
"  DEPAR," &
"  CODMAT," &
"  CODED," &
"  CODROM," &
"  CODLIB," &
"  CODOPE," &
"  VOL," &
"  VOLB," &
"  CODDIS," &
"  CODBAR," &
"  PREZZO," &
"  EURO," &
"  VARIATO," &
"  DATPRE," &
"  CONTROLLO," &
"  TIPSCU," &
"  CL1," &
"  CL2," &
"  CL3," &
"  CL4," &
"  CL5," &
"  TIPSCU1," &
"  TIPSCU2," &
"  TIPSCU3," &
"  PAGINE," &
"  PAGINE1," &
"  NOVITA," &
"  SCONTO," &
"  TIPLIB," &
"  ALIVA," &
"  ESAURITO," &
"  NOTAC," &
"  SCORTA," &
"  RIORDI," &
"  UBICAZ," &
"  ESPORT," &
"  ANNOEDI," &
"  CodISBN " &
"   FROM Libri " &
" WHERE 1=1" &
""

        ' If PopolaDATI throws, only the message is kept in iErr and the function returns Nothing,
        ' so a caller has to test the result for Nothing as well as reading iErr.
        Try
            GetRecord = Application.Dbbind.PopolaDATI(lSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetRecord = Nothing
        End Try

    End Function
    ''' <summary>
    ''' Returns books joined to Editori on CODED, so a book whose CODED has no Editori row is not
    ''' returned. Filters are added only for non-empty CodISBN (exact match), AUTORE and DEPAR
    ''' (substring match). The optional iOrderBy is appended as given.
    ''' </summary>
    Public Function GetLibri(ByVal iClasse As Mapping.DATI.TBL.TBL_Libri, ByVal iOrderBy As String, ByRef iErr As String) As DataTable

        Dim lSQL As String

        ' NOVITA becomes a four-digit year. Empty stays empty and 91 to 99 map to 1991 to 1999.
        ' Any other value is converted to INT and added to 2000, so '05' gives 2005 and '12' gives
        ' 2012. A value that CONVERT cannot turn into INT makes SQL Server reject the whole query.
        ' totaleadozione and Codopera come back as constant 0 and an empty string.
        lSQL = "select libri.CODED as CODED, 0 as totaleadozione, DEPAR, AUTORE, CodISBN,CodOpe, " _
    & " CASE NOVITA " _
    & " WHEN '' THEN ''  " _
    & " WHEN  91  THEN '1991'   " _
    & " WHEN  92  THEN '1992'   " _
    & " WHEN  93  THEN '1993'   " _
    & " WHEN  94  THEN '1994'   " _
    & " WHEN  95  THEN '1995'   " _
    & " WHEN  96  THEN '1996'   " _
    & " WHEN  97  THEN '1997'   " _
    & " WHEN  98  THEN '1998'   " _
    & " WHEN  99  THEN '1999'   " _
    & " ELSE  CONVERT(VARCHAR(4),2000 + CONVERT(INT,  NOVITA))" & vbTab & "   END AS ANNOEDIZIONE," _
    & " euro, editori.EDITORE, '' as Codopera " _
    & " from Libri inner join Editori on Libri.CODED = Editori.CODED  " _
    & " where 1=1 "

        ' Each IIf adds its condition only when the trimmed value is non-empty. An AUTORE of "
        ' l'arte " becomes " AND AUTORE LIKE '%l''arte%'", with the quote doubled. IIf evaluates
        ' both branches and these lines sit before the Try, so a Nothing field throws straight to
        ' the caller.
        lSQL = lSQL +
        IIf(iClasse.CodISBN.Trim.Length > 0, " AND CODISBN = '" + iClasse.CodISBN.Trim.Replace("'", "''") + "'", "")
        lSQL = lSQL +
        IIf(iClasse.AUTORE.Trim.Length > 0, " AND AUTORE LIKE '%" + iClasse.AUTORE.Trim.Replace("'", "''") + "%'", "")
        lSQL = lSQL +
        IIf(iClasse.DEPAR.Trim.Length > 0, " AND DEPAR LIKE '%" + iClasse.DEPAR.Trim.Replace("'", "''") + "%'", "")

        ' iOrderBy is appended verbatim and must already be a valid column list such as "AUTORE,
        ' DEPAR". A blank string skips ORDER BY, but Nothing throws on Trim before the Try.
        If iOrderBy.Trim.Length > 0 Then lSQL = lSQL & " order By " + iOrderBy
        Try
            GetLibri = Application.Dbbind.PopolaDATI(lSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetLibri = Nothing
        End Try

    End Function
    ''' <summary>
    ''' Returns books whose publisher code appears in agenzieprovince, with DEPAR exposed as Titolo.
    ''' DISTINCT collapses the repeated rows the join produces when one CODED is linked to several
    ''' agency or province rows.
    ''' </summary>
    Public Function GetLibriAgenziaProvincia(ByVal iOrderBy As String, ByRef iErr As String) As DataTable

        Dim lSQL As String

        lSQL = "select DISTINCT CodISBN,AUTORE ,DEPAR Titolo,EURO,libri.Coded,ALIVA " _
     & " from libri inner join        agenzieprovince on libri.coded = agenzieprovince.coded " _
    & ""


        If iOrderBy.Trim.Length > 0 Then lSQL = lSQL & " order By " + iOrderBy
        Try
            GetLibriAgenziaProvincia = Application.Dbbind.PopolaDATI(lSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetLibriAgenziaProvincia = Nothing
        End Try

    End Function
    ''' <summary>
    ''' Same result as GetLibriAgenziaProvincia, narrowed to ISBNs with at least one adozioni row.
    ''' DISTINCT also removes the duplicates that come from a book having many adoptions.
    ''' </summary>
    Public Function GetLibriAgenziaProvinciaConAdozioni(ByVal iOrderBy As String, ByRef iErr As String) As DataTable


        Dim lSQL As String

        lSQL = "select DISTINCT libri.CodISBN,AUTORE ,DEPAR Titolo,EURO,libri.Coded,ALIVA " _
     & " from libri  " _
     & " inner join agenzieprovince on libri.coded = agenzieprovince.coded " _
     & " inner join adozioni on libri.CodISBN = adozioni.CodISBN " _
    & ""


        If iOrderBy.Trim.Length > 0 Then lSQL = lSQL & " order By " + iOrderBy
        Try
            GetLibriAgenziaProvinciaConAdozioni = Application.Dbbind.PopolaDATI(lSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetLibriAgenziaProvinciaConAdozioni = Nothing
        End Try
    End Function
    ''' <summary>
    ''' iProvinciaIn and iCodedIn are placed inside IN (...) as given, so the caller must pass
    ''' ready-made lists such as "1,5,12". An empty list produces "IN ()", which SQL Server rejects.
    ''' Provinces are taken from the school of each adoption. The publisher restriction comes only
    ''' from iCodedIn, since agenzieprovince is not joined here.
    ''' </summary>
    Public Function GetLibriAgenziaProvinciaConAdozioni_FilterdByProvincia(ByVal iProvinciaIn As String,
                                                                           iCodedIn As String,
                                                                           ByVal iOrderBy As String,
                                                                           ByRef iErr As String) As DataTable

        Dim lSQL As String

        ' The vbCrLf breaks only lay out the statement text and do not change how it runs.
        lSQL = "select DISTINCT libri.CodISBN,AUTORE ,DEPAR Titolo,EURO,libri.Coded,ALIVA" & vbCrLf _
     & "  from libri  " & vbCrLf _
     & " inner join adozioni on libri.CodISBN = adozioni.CodISBN " & vbCrLf _
     & " INNER JOIN Scuole on Scuole.CodScuola=Adozioni.CodScuola" & vbCrLf _
     & " Where Scuole.IdProvincia In (" & iProvinciaIn & ")" & vbCrLf _
     & " And   Coded in (" & iCodedIn & ")"

        If iOrderBy.Trim.Length > 0 Then lSQL = lSQL & " order By " + iOrderBy
        Try
            GetLibriAgenziaProvinciaConAdozioni_FilterdByProvincia = Application.Dbbind.PopolaDATI(lSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetLibriAgenziaProvinciaConAdozioni_FilterdByProvincia = Nothing
        End Try
    End Function
    ''' <summary>
    ''' The complement of GetLibriAgenziaProvincia. NOT EXISTS keeps only books whose CODED has no
    ''' agenzieprovince row at all, and each book appears at most once without needing a join.
    ''' </summary>
    Public Function GetLibriAgenziaProvincia_Concorrenza(ByVal iOrderBy As String, ByRef iErr As String) As DataTable

        Dim lSQL As String

        lSQL = "select DISTINCT CodISBN,AUTORE ,DEPAR Titolo,EURO,libri.Coded,ALIVA " _
     & " from libri where not exists (select 1 from agenzieprovince where agenzieprovince.coded = libri.coded) " _
    & ""


        If iOrderBy.Trim.Length > 0 Then lSQL = lSQL & " order By " + iOrderBy
        Try
            GetLibriAgenziaProvincia_Concorrenza = Application.Dbbind.PopolaDATI(lSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetLibriAgenziaProvincia_Concorrenza = Nothing
        End Try

    End Function
    ''' <summary>
    ''' Overwrites the listed columns of the Libri row whose CodISBN matches. CODMAT and CODED are
    ''' not in the SET list, so they keep their stored values. String fields are quote-doubled and
    ''' then trimmed. CDPAR, CODAGG, PREZZO, EURO, PAGINE, SCONTO, SCORTA and RIORDI are
    ''' concatenated in their plain string form. It returns True even when no row matches, because
    ''' the affected-row count is not read.
    ''' </summary>
    Public Function _UpdateRowById(ByVal iClasse As Mapping.DATI.TBL.TBL_Libri, ByRef iErr As String) As Boolean

        Dim lSQLUpdate As String

        lSQLUpdate = " Update Libri   " &
                 "  set  " &
                  "     Data          ='" & iClasse.DATA.Replace("'", "''").Trim & "'" &
                "   , UTENTE          ='" & iClasse.UTENTE.Replace("'", "''").Trim & "'" &
                "   , ANN          ='" & iClasse.ANN.Replace("'", "''").Trim & "'" &
                "   , CDPAR          ='" & iClasse.CDPAR & "'" &
                "   , CODAGG          ='" & iClasse.CODAGG & "'" &
                "   , AUTORE          ='" & iClasse.AUTORE.Replace("'", "''").Trim & "'" &
                "   , DEPAR          ='" & iClasse.DEPAR.Replace("'", "''").Trim & "'" &
                "   , CODROM          ='" & iClasse.CODROM.Replace("'", "''").Trim & "'" &
                "   , CODLIB          ='" & iClasse.CODLIB.Replace("'", "''").Trim & "'" &
                "   , CODOPE          ='" & iClasse.CODOPE.Replace("'", "''").Trim & "'" &
                "   , VOL          ='" & iClasse.VOL.Replace("'", "''").Trim & "'" &
                "   , VOLB          ='" & iClasse.VOLB.Replace("'", "''").Trim & "'" &
                "   , CODDIS          ='" & iClasse.CODDIS.Replace("'", "''").Trim & "'" &
                "   , CODBAR          ='" & iClasse.CODBAR.Replace("'", "''").Trim & "'" &
                "   , PREZZO          ='" & iClasse.PREZZO & "'" &
                "   , EURO          ='" & iClasse.EURO & "'" &
                "   , VARIATO          ='" & iClasse.VARIATO.Replace("'", "''").Trim & "'" &
                "   , DATPRE          ='" & iClasse.DATPRE.Replace("'", "''").Trim & "'" &
                "   , CONTROLLO          ='" & iClasse.CONTROLLO.Replace("'", "''").Trim & "'" &
                "   , TIPSCU          ='" & iClasse.TIPSCU.Replace("'", "''").Trim & "'" &
                "   , CL1          ='" & iClasse.CL1.Replace("'", "''").Trim & "'" &
                "   , CL2          ='" & iClasse.CL2.Replace("'", "''").Trim & "'" &
                "   , CL3          ='" & iClasse.CL3.Replace("'", "''").Trim & "'" &
                "   , CL4          ='" & iClasse.CL4.Replace("'", "''").Trim & "'" &
                "   , CL5          ='" & iClasse.CL5.Replace("'", "''").Trim & "'" &
                "   , TIPSCU1          ='" & iClasse.TIPSCU1.Replace("'", "''").Trim & "'" &
                "   , TIPSCU2          ='" & iClasse.TIPSCU2.Replace("'", "''").Trim & "'" &
                "   , TIPSCU3          ='" & iClasse.TIPSCU3.Replace("'", "''").Trim & "'" &
                "   , PAGINE          ='" & iClasse.PAGINE & "'" &
                "   , PAGINE1          ='" & iClasse.PAGINE1.Replace("'", "''").Trim & "'" &
                "   , NOVITA          ='" & iClasse.NOVITA.Replace("'", "''").Trim & "'" &
                "   , SCONTO          ='" & iClasse.SCONTO & "'" &
                "   , TIPLIB          ='" & iClasse.TIPLIB.Replace("'", "''").Trim & "'" &
                "   , ALIVA          ='" & iClasse.ALIVA.Replace("'", "''").Trim & "'" &
                "   , ESAURITO          ='" & iClasse.ESAURITO.Replace("'", "''").Trim & "'" &
                "   , NOTAC          ='" & iClasse.NOTAC.Replace("'", "''").Trim & "'" &
                "   , SCORTA          ='" & iClasse.SCORTA & "'" &
                "   , RIORDI          ='" & iClasse.RIORDI & "'" &
                "   , UBICAZ          ='" & iClasse.UBICAZ.Replace("'", "''").Trim & "'" &
                "   , ESPORT          ='" & iClasse.ESPORT.Replace("'", "''").Trim & "'" &
                "   , ANNOEDI          ='" & iClasse.ANNOEDI.Replace("'", "''").Trim & "'" &
                       " Where CodISBN = '" & iClasse.CodISBN.Replace("'", "''").Trim & "'"


        ' The write methods use the data connection string directly rather than Dbbind. Reading it
        ' inside the outer Try means a failure there is also caught and reported through iErr.
        Dim Connection As New SqlClient.SqlConnection
        Try
            Dim lStringaDiConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati

            Connection.ConnectionString = lStringaDiConnessione

            ' A failed Open is turned into a fixed Italian message and False, and the exception
            ' detail is dropped. Failures later on reach the outer catch, which keeps ex.ToString
            ' including the stack trace.
            Try
                If Connection.State = ConnectionState.Closed Then
                    Connection.Open()
                End If
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try

            ' The statement runs as plain command text with no parameters. Any SQL error thrown by
            ' ExecuteNonQuery lands in the outer catch.
            Dim comm As SqlClient.SqlCommand = Connection.CreateCommand()
            comm.CommandText = lSQLUpdate
            comm.Connection = Connection
            comm.ExecuteNonQuery()
            ' The success path closes the connection here. The catch closes it too, so the
            ' connection is not left open when ExecuteNonQuery throws.
            If Connection.State <> ConnectionState.Closed Then Connection.Close()

            Return True

        Catch ex As Exception
            If Connection.State <> ConnectionState.Closed Then Connection.Close()
            iErr = ex.ToString
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Inserts one Libri row with all 44 listed columns. The column list and the VALUES list are
    ''' positional, so a column change needs its value at the same position. Unlike the update,
    ''' CODMAT and CODED are written here, and PAGINE1 is used raw instead of being quote-doubled.
    ''' Every value is wrapped in quotes, so non-character columns rely on SQL Server converting the
    ''' text; text it cannot convert makes the insert fail and the method returns False.
    ''' </summary>
    Public Function _InsertNewRow(ByVal iClasse As Mapping.DATI.TBL.TBL_Libri, ByRef iErr As String) As Boolean

        Dim lSQLInsert As String

        lSQLInsert = " INSERT INTO Libri (  " &
                "Data," &
                "UTENTE," &
                "ANN," &
                "CDPAR," &
                "CODAGG," &
                "AUTORE," &
                "DEPAR," &
                "CODMAT," &
                "CODED," &
                "CODROM," &
                "CODLIB," &
                "CODOPE," &
                "VOL," &
                "VOLB," &
                "CODDIS," &
                "CODBAR," &
                "PREZZO," &
                "EURO," &
                "VARIATO," &
                "DATPRE," &
                "CONTROLLO," &
                "TIPSCU," &
                "CL1," &
                "CL2," &
                "CL3," &
                "CL4," &
                "CL5," &
                "TIPSCU1," &
                "TIPSCU2," &
                "TIPSCU3," &
                "PAGINE," &
                "PAGINE1," &
                "NOVITA," &
                "SCONTO," &
                "TIPLIB," &
                "ALIVA," &
                "ESAURITO," &
                "NOTAC," &
                "SCORTA," &
                "RIORDI," &
                "UBICAZ," &
                "ESPORT," &
                "ANNOEDI," &
                "CodISBN)  " &
             " VALUES (" &
             "'" & iClasse.DATA.Replace("'", "''").Trim & "', " &
             "'" & iClasse.UTENTE.Replace("'", "''").Trim & "', " &
             "'" & iClasse.ANN.Replace("'", "''").Trim & "', " &
             "'" & iClasse.CDPAR & "', " &
             "'" & iClasse.CODAGG & "', " &
             "'" & iClasse.AUTORE.Replace("'", "''").Trim & "', " &
             "'" & iClasse.DEPAR.Replace("'", "''").Trim & "', " &
             "'" & iClasse.CODMAT & "', " &
             "'" & iClasse.CODED & "', " &
             "'" & iClasse.CODROM.Replace("'", "''").Trim & "', " &
             "'" & iClasse.CODLIB.Replace("'", "''").Trim & "', " &
             "'" & iClasse.CODOPE.Replace("'", "''").Trim & "', " &
             "'" & iClasse.VOL.Replace("'", "''").Trim & "', " &
             "'" & iClasse.VOLB.Replace("'", "''").Trim & "', " &
             "'" & iClasse.CODDIS.Replace("'", "''").Trim & "', " &
             "'" & iClasse.CODBAR.Replace("'", "''").Trim & "', " &
             "'" & iClasse.PREZZO & "', " &
             "'" & iClasse.EURO & "', " &
             "'" & iClasse.VARIATO.Replace("'", "''").Trim & "', " &
             "'" & iClasse.DATPRE.Replace("'", "''").Trim & "', " &
             "'" & iClasse.CONTROLLO.Replace("'", "''").Trim & "', " &
             "'" & iClasse.TIPSCU.Replace("'", "''").Trim & "', " &
             "'" & iClasse.CL1.Replace("'", "''").Trim & "', " &
             "'" & iClasse.CL2.Replace("'", "''").Trim & "', " &
             "'" & iClasse.CL3.Replace("'", "''").Trim & "', " &
             "'" & iClasse.CL4.Replace("'", "''").Trim & "', " &
             "'" & iClasse.CL5.Replace("'", "''").Trim & "', " &
             "'" & iClasse.TIPSCU1.Replace("'", "''").Trim & "', " &
             "'" & iClasse.TIPSCU2.Replace("'", "''").Trim & "', " &
             "'" & iClasse.TIPSCU3.Replace("'", "''").Trim & "', " &
             "'" & iClasse.PAGINE & "', " &
             "'" & iClasse.PAGINE1 & "', " &
             "'" & iClasse.NOVITA.Replace("'", "''").Trim & "', " &
             "'" & iClasse.SCONTO & "', " &
             "'" & iClasse.TIPLIB.Replace("'", "''").Trim & "', " &
             "'" & iClasse.ALIVA.Replace("'", "''").Trim & "', " &
             "'" & iClasse.ESAURITO.Replace("'", "''").Trim & "', " &
             "'" & iClasse.NOTAC.Replace("'", "''").Trim & "', " &
             "'" & iClasse.SCORTA & "', " &
             "'" & iClasse.RIORDI & "', " &
             "'" & iClasse.UBICAZ.Replace("'", "''").Trim & "', " &
             "'" & iClasse.ESPORT.Replace("'", "''").Trim & "', " &
             "'" & iClasse.ANNOEDI.Replace("'", "''").Trim & "', " &
             "'" & iClasse.CodISBN.Replace("'", "''").Trim & "'" &
             ")"

        ' Opening, executing and closing follow the same sequence and the same error mapping as
        ' _UpdateRowById.
        Dim Connection As New SqlClient.SqlConnection
        Try
            Dim lStringaDiConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati

            Connection.ConnectionString = lStringaDiConnessione

            Try
                If Connection.State = ConnectionState.Closed Then
                    Connection.Open()
                End If
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try

            Dim comm As SqlClient.SqlCommand = Connection.CreateCommand()
            comm.CommandText = lSQLInsert
            comm.Connection = Connection
            comm.ExecuteNonQuery()
            If Connection.State <> ConnectionState.Closed Then Connection.Close()

            Return True

        Catch ex As Exception
            If Connection.State <> ConnectionState.Closed Then Connection.Close()
            iErr = ex.ToString
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Deletes every Libri row whose CodISBN equals the given value and returns True whether or not
    ''' any row matched. The key is quote-doubled with the Visual Basic Replace function and, unlike
    ''' the update and insert, is not trimmed.
    ''' </summary>
    Public Function _DeleteRowById(ByVal iClasse As Mapping.DATI.TBL.TBL_Libri, ByRef iErr As String) As Boolean

        Dim lSQLDelete As String

        lSQLDelete = " Delete From Libri " &
                     " Where CodISBN = '" & Replace(iClasse.CodISBN, "'", "''") & "'"

        ' Connection handling and error reporting mirror the other write methods: a failed Open
        ' returns False with the fixed message, and other failures return False with ex.ToString.
        Dim Connection As New SqlClient.SqlConnection
        Try
            Dim lStringaDiConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati

            Connection.ConnectionString = lStringaDiConnessione

            Try
                If Connection.State = ConnectionState.Closed Then
                    Connection.Open()
                End If
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try

            Dim comm As SqlClient.SqlCommand = Connection.CreateCommand()
            comm.CommandText = lSQLDelete
            comm.Connection = Connection
            comm.ExecuteNonQuery()
            If Connection.State <> ConnectionState.Closed Then Connection.Close()

            Return True

        Catch ex As Exception
            If Connection.State <> ConnectionState.Closed Then Connection.Close()
            iErr = ex.ToString
            Return False
        End Try

    End Function

End Class


''' <summary>
''' Looks up rows of Tbl_ISBN_DIGITALI, which pair a Codice with an ISBN_DIGITALE value.
''' </summary>
Public Class ISBN_DIGITALI
    ''' <summary>
    ''' Each non-empty field adds an exact-match condition. Both empty returns the whole table, and
    ''' both set requires both to match. String.IsNullOrEmpty lets Nothing through as "no filter",
    ''' but a whitespace-only value is not trimmed and is matched literally.
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As Mapping.DATI.TBL.Tbl_ISBN_DIGITALI, ByRef iErr As String) As DataTable
        Dim lSQL As String

        lSQL = "SELECT " &
"  Codice, " &
"  ISBN_DIGITALE " &
            "  FROM Tbl_ISBN_DIGITALI " &
                    " WHERE 1=1" &
                    ""

        If Not String.IsNullOrEmpty(iClasse.Codice) Then lSQL = lSQL & " And Codice='" & iClasse.Codice.Replace("'", "''") & "'"
        If Not String.IsNullOrEmpty(iClasse.ISBN_DIGITALE) Then lSQL = lSQL & " And ISBN_DIGITALE='" & iClasse.ISBN_DIGITALE.Replace("'", "''") & "'"
        Try
            GetRecord = Application.Dbbind.PopolaDATI(lSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetRecord = Nothing
        End Try
    End Function
End Class
''' <summary>
''' Queries the Province table directly and through the agency, member and sub-agent link tables,
''' returning province rows or province ids.
''' </summary>
Public Class Province
    ''' <summary>
    ''' IDProvincia and IDRegione filter only when they are greater than 0, so 0 means no filter and
    ''' two zeros return every province. The numbers are concatenated unquoted, for example " and
    ''' IdProvincia=17".
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As Mapping.DATI.TBL.TBL_Province, ByRef iErr As String) As DataTable

        Dim lSQL As String

        lSQL = " SELECT IDProvincia ,IDRegione ,Provincia ,NomeProvincia ,CapoluogoProvincia " _
             & "    FROM Province " _
             & " WHERE 1=1"

        lSQL = lSQL +
         IIf(iClasse.IDProvincia > 0, " and IdProvincia=" & iClasse.IDProvincia, "")
        lSQL = lSQL +
         IIf(iClasse.IDRegione > 0, " and IDRegione=" & iClasse.IDRegione, "")

        Try
            GetRecord = Application.Dbbind.PopolaDATI(lSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetRecord = Nothing
        End Try

    End Function
    ''' <summary>
    ''' iElencoProvince goes verbatim into IN (...), so "3,17" gives IN (3,17). A blank string skips
    ''' the filter and returns all provinces.
    ''' </summary>
    Public Function GetProvince(ByVal iElencoProvince As String, ByRef iErr As String) As DataTable

        Dim lSQL As String

        lSQL = " SELECT IDProvincia ,IDRegione ,Provincia ,NomeProvincia ,CapoluogoProvincia " _
             & "    FROM Province " _
             & " WHERE 1=1"

        If iElencoProvince.Trim().Length > 0 Then lSQL = lSQL & " AND IDPROVINCIA IN (" & iElencoProvince & ")"

        Try
            GetProvince = Application.Dbbind.PopolaDATI(lSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetProvince = Nothing
        End Try

    End Function


    ''' <summary>
    ''' Joins agenzieprovince to Province through the WHERE clause and keeps only the given agency.
    ''' DISTINCT collapses provinces the agency reaches through several rows. Esteso joins name and
    ''' code, so 'Roma' and 'RM' give 'Roma( RM )'. Under SQL Server's default setting, a NULL in
    ''' either column makes Esteso NULL.
    ''' </summary>
    Public Function GetIdProvinceByAgenzie(ByVal iiDAgenzia As Integer, ByVal iOrderBy As String, ByRef iErr As String) As DataTable

        Dim lSQL As String

        lSQL = " select Distinct  Province.IdProvincia,NomeProvincia,Provincia,NomeProvincia + '( ' + Provincia + ' )'  Esteso  " _
            & " from agenzieprovince,Province  " _
             & " WHERE agenzieprovince.IdProvincia=Province.IdProvincia  " _
             & "  AND agenzieprovince.IdAgenzia=" & iiDAgenzia


        If iOrderBy.Trim.Length > 0 Then lSQL = lSQL & " order By " + iOrderBy
        Try
            GetIdProvinceByAgenzie = Application.Dbbind.PopolaDATI(lSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetIdProvinceByAgenzie = Nothing
        End Try

    End Function
    ''' <summary>
    ''' Follows SocioAlnerel to SocioAgenzie by IdSocio, then to agenzieprovince by IdAgenzia, and
    ''' also requires the agency to be in AgenzieAlnerel. iIdSocio is a string placed unquoted after
    ''' "=", so it must be numeric text such as "42". An empty string leaves "IdSocio=" incomplete
    ''' and the statement fails.
    ''' </summary>
    Public Function GetIdProvinceBySocio(ByVal iIdSocio As String, ByRef iErr As String) As DataTable

        Dim lSQL As String

        lSQL = " select distinct agenzieprovince.IdProvincia  " _
            & "  from agenzieprovince,AgenzieAlnerel,SocioAgenzie,SocioAlnerel " _
             & " WHERE agenzieprovince.IdAgenzia=AgenzieAlnerel.IdAgenziaAlnerel " _
             & "  AND agenzieprovince.IdAgenzia=SocioAgenzie.IdAgenzia " _
             & "  AND SocioAlnerel.IdSocio=SocioAgenzie.IdSocio " _
             & "  AND SocioAlnerel.IdSocio=" & iIdSocio

        Try
            GetIdProvinceBySocio = Application.Dbbind.PopolaDATI(lSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetIdProvinceBySocio = Nothing
        End Try

    End Function


    ''' <summary>
    ''' Resolves from the inside out. The sub-agent's ZonaAgenti codes pick schools in Scuole, those
    ''' schools give province ids, and the outer query returns full Province rows. Each province
    ''' appears once however many schools lead to it, because the outer query reads Province itself.
    ''' </summary>
    Public Function GetIdProvinceByidSubAgente(ByVal idSubAgente As Integer,
                                               ByVal iOrderBy As String,
                                               ByRef iErr As String) As DataTable

        Dim lSQL As String

        lSQL = " SELECT * FROM Province  " _
            & " WHERE IDProvincia IN ( " _
            & "      SELECT DISTINCT IdProvincia " _
            & " FROM Scuole " _
            & "       WHERE CodScuola IN ( " _
            & "       SELECT CodMeccanografico FROM ZonaAgenti " _
            & "       WHERE IdSubAgente=" & idSubAgente & ")    )"


        If iOrderBy.Trim.Length > 0 Then lSQL = lSQL & " order By " + iOrderBy
        Try
            GetIdProvinceByidSubAgente = Application.Dbbind.PopolaDATI(lSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetIdProvinceByidSubAgente = Nothing
        End Try
    End Function
    ''' <summary>
    ''' ElencoProvincie is placed after "=", so it must hold exactly one province id. A comma list
    ''' such as "1,2" makes the statement invalid. The result has one row per agenzieprovince row
    ''' for that province, with no aggregation of the scuoleSU, ScuoleMM and ScuoleEE values.
    ''' </summary>
    Public Function GetTipoScuolePerProvinciaSocio(ByVal ElencoProvincie As String,
                                                  ByRef ierr As String) As DataTable
        Dim lSQL As String

        lSQL = " select scuoleSU,ScuoleMM,ScuoleEE  " _
            & "  from agenzieprovince  " _
            & " WHERE IdProvincia =" & ElencoProvincie

        Try
            GetTipoScuolePerProvinciaSocio = Application.Dbbind.PopolaDATI(lSQL, ierr)
        Catch ex As Exception
            ierr = ex.Message.ToString
            GetTipoScuolePerProvinciaSocio = Nothing
        End Try
    End Function
End Class


End Namespace
