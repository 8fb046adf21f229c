' Reads and updates rows of the AgenzieAlnerel table in a per-year database, chosen by the
' social-year and test-flag arguments. Reads build a SQL string and pass it to
' Application.Dbbind.PopolaOVH, which returns a DataTable. The update opens its own SqlConnection
' from GetStringaConnessioneOVH and runs ExecuteNonQuery. No state is kept between calls, and
' failures come back through the ByRef iErr string plus a return of -1, Nothing or False. From
' year 2019 on, the EmailPec and CodiceSDI columns are also read and written.
Imports CALRIRIA.DATABASE.Query
Imports CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali
Imports System.Data.SqlClient

Namespace Query.GALTADEX_OVH
Public Class AgenzieAlnerel

    ''' <summary>
    ''' Returns ContEsport for the row matching both the id and the trimmed VAT number, whose single
    ''' quotes are doubled so the value stays inside its SQL literal. When no row matches, Rows(0)
    ''' throws and the method returns -1 with the message in iErr.
    ''' </summary>
    Public Function GetContatoreExport(IdAgenziaAlnerel As Integer, iPartitaIva As String, iIdAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As Integer
        ' PopolaOVH gets this local as its error argument instead of iErr, so iErr is set here
        ' only by the catch.
        Dim Query As String = ""
        Dim SQL As String = "SELECT  ContEsport    " &
                            " FROM AgenzieAlnerel " &
                            " WHERE IdAgenziaAlnerel=" & IdAgenziaAlnerel & " " &
                            "  AND Piva='" & iPartitaIva.Trim.Replace("'", "''") & "'"
        Try
            ' The cell is an Object converted implicitly to Integer, so a NULL ContEsport fails
            ' the conversion and also ends in the catch.
            GetContatoreExport = Application.Dbbind.PopolaOVH(SQL, iIdAnnoSociale, iFlagTest, Query).Rows(0)(0)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetContatoreExport = -1
        End Try
    End Function

    ''' <summary>
    ''' Each agency comes with its province name, town name and section name. Province and Comuni
    ''' are left joins, so those names may be NULL, but the inner join on sezioni drops agencies
    ''' whose IdSezione has no sezioni.idsezAlnerel match.
    ''' </summary>
    Public Function GetAgenzie(iIdAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim SQL As String = "SELECT   IdAgenziaAlnerel, IdSezione, Data, DisPro, Codice, CodAgg, CodCli, AgenzieAlnerel.RagSoc, " & _
                            "         AgenzieAlnerel.Indirizzo, AgenzieAlnerel.Cap, " & _
                            "          AgenzieAlnerel.IdComune, AgenzieAlnerel.IdProvincia, AgenzieAlnerel.IdRegione, " & _
                            "          AgenzieAlnerel.Piva, AgenzieAlnerel.Telefono, AgenzieAlnerel.Telefono2, AgenzieAlnerel.Fax, " & _
                            "         AgenzieAlnerel.Email, AgenzieAlnerel.Sito, AgenzieAlnerel.Note, AgenzieAlnerel.Flag_dg, " & _
                            "         AgenzieAlnerel.FlagSta,AgenzieAlnerel.Adoz, AgenzieAlnerel.ggAper, AgenzieAlnerel.OraAper, " & _
                            "         AgenzieAlnerel.Memo1, AgenzieAlnerel.MemoPro, AgenzieAlnerel.Esport, AgenzieAlnerel.Controllo, " & _
                            "         AgenzieAlnerel.ContEsport, AgenzieAlnerel.TipoExportScuola, AgenzieAlnerel.ContEsportTrend, " & _
                            "         AgenzieAlnerel.FlagDistretti, Province.Provincia,Comuni.comune,sezioni.ragsoc Sezione  "
        ' These columns are appended before FROM, so the leading comma continues the select list.
        ' For example, 2018 ends the list at Sezione, and 2019 adds EmailPec and CodiceSDI.
        If iIdAnnoSociale >= 2019 Then
            SQL &= " , EmailPec,CodiceSDI"
        End If

        SQL &= "  FROM AgenzieAlnerel" & _
                " left join Province on  AgenzieAlnerel.IdProvincia= Province.IDProvincia " & _
                "                       Left join Comuni on AgenzieAlnerel.IdComune=Comuni.Idcomune " & _
                "                    inner Join sezioni on AgenzieAlnerel.idsezione=sezioni.idsezAlnerel" & _
                " WHERE 1=1"
        Try
            ' Here iErr goes straight to PopolaOVH, so it can be set even when no exception is
            ' raised.
            GetAgenzie = Application.Dbbind.PopolaOVH(SQL, iIdAnnoSociale, iFlagTest, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetAgenzie = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns every column of the agency with the given id. The id is an Integer concatenated
    ''' without quotes.
    ''' </summary>
    Public Function GetRecordById(iidAgenziaAlnerel As Integer, iIdAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim SQL As String = "SELECT   *  " &
                            " FROM AgenzieAlnerel" &
                            " WHERE IdAgenziaAlnerel=" & iidAgenziaAlnerel
        Try
            GetRecordById = Application.Dbbind.PopolaOVH(SQL, iIdAnnoSociale, iFlagTest, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetRecordById = Nothing
        End Try
    End Function


    ''' <summary>
    ''' Copies the contact fields of iClasse onto the row with its IdAgenziaAlnerel. The seven base
    ''' fields have quotes doubled and are uppercased and trimmed. The string is built before the
    ''' Try, so an exception from a Nothing field reaches the caller instead of iErr.
    ''' </summary>
    Public Function _UpdateRow(iClasse As CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali.AgenzieAlnerel, iAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As Boolean
        Dim Query As String
        Query = " UPDATE [AgenzieAlnerel]" &
            "        SET [Indirizzo] ='" & iClasse.Indirizzo.Replace("'", "''").ToUpper.Trim & "'" & _
            "          ,[Cap] ='" & iClasse.Cap.Replace("'", "''").ToUpper.Trim & "'" & _
            "          ,Telefono ='" & iClasse.Telefono.Replace("'", "''").ToUpper.Trim & "'" & _
            "          ,Telefono2 ='" & iClasse.Telefono2.Replace("'", "''").ToUpper.Trim & "'" & _
            "          ,fax ='" & iClasse.Fax.Replace("'", "''").ToUpper.Trim & "'" & _
            "          ,Email ='" & iClasse.Email.Replace("'", "''").ToUpper.Trim & "'" & _
            "          ,Sito  ='" & iClasse.Sito.Replace("'", "''").ToUpper.Trim & "'"
        ' Concatenating with "" turns Nothing into an empty string. Unlike the fields above, these
        ' two are neither uppercased nor trimmed.
        If iAnnoSociale >= 2019 Then
            Query &= " ,EmailPec='" & (iClasse.EmailPec & "").Replace("'", "''") & "'" &
                    " ,CodiceSDI='" & (iClasse.CodiceSDI & "").Replace("'", "''") & "'"
        End If

        ' This clause limits the update to the one agency. Without it, every row of the table
        ' would be overwritten.
        Query &= "  WHERE IdAgenziaAlnerel=" & iClasse.IdAgenziaAlnerel
        Dim SQLcn As New SqlConnection
        Try
            ' The connection string depends on year and test flag, so the update reaches the same
            ' database the reads use for the same arguments.
            Dim myStringConnection As String = Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
            SQLcn.ConnectionString = myStringConnection
            ' A failed Open returns False with a fixed message rather than the exception text.
            Try
                If SQLcn.State = ConnectionState.Closed Then
                    SQLcn.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return (False)
            End Try
            Dim MyCommand As SqlCommand = SQLcn.CreateCommand
            MyCommand.CommandText = Query
            MyCommand.Connection = SQLcn
            ' True is returned whatever the affected row count, so an id with no row still reports
            ' success.
            MyCommand.ExecuteNonQuery()
            If SQLcn.State <> ConnectionState.Closed Then
                SQLcn.Close()
            End If
            Return True
        Catch ex As Exception
            ' The connection is closed before returning. iErr gets the full ex.ToString, stack
            ' trace included, while the read methods store only Message.
            If SQLcn.State <> ConnectionState.Closed Then SQLcn.Close()
            iErr = ex.ToString
            Return False
        End Try

    End Function

End Class
End Namespace
