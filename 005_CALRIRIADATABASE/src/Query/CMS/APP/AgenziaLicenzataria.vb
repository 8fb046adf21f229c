' Reads and writes rows of the AgenziaLicenzataria table, where each row is identified by its
' AnnoSociale year. The read methods build a SELECT and pass it to Dbbind.PopolaCMS, returning
' Nothing if that throws. Each write method builds one INSERT, UPDATE or DELETE, opens its own
' SqlConnection on the shared StringaLicenze connection string, and closes the connection after
' ExecuteNonQuery runs. Writes report through a Boolean plus the ByRef iErr: a fixed message in
' Italian when the connection cannot be opened, and the full exception text for failures caught
' after that.
Imports CALRIRIA.DATABASE.Mapping.CMS.APP

Namespace Query.CMS.APP
Public Class AgenziaLicenzataria
    ''' <summary>
    ''' iAnno is compared as quoted text with single quotes doubled, so it must match the stored
    ''' AnnoSociale in text form. iErr is local, so a failure reaches the caller only as Nothing.
    ''' </summary>
    Public Function GetRecord(ByVal iAnno As String) As DataTable
        Dim iErr As String = ""
        Dim StrSql As String = "SELECT  *     FROM AgenziaLicenzataria  WHERE AnnoSociale='" & Replace(iAnno, "'", "''") & "'"

        Try
            Return Query.Application.Dbbind.PopolaCMS(StrSql, iErr)

        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns every row, with the most recent AnnoSociale first.
    ''' </summary>
    Public Function GetRecord() As DataTable
        Dim iErr As String = ""
        Dim StrSql As String = "SELECT  *    FROM AgenziaLicenzataria ORDER BY  AnnoSociale DESC "

        Try
            Return Query.Application.Dbbind.PopolaCMS(StrSql, iErr)

        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns only the AnnoSociale column for all rows, oldest first.
    ''' </summary>
    Public Function GetListAnni() As DataTable
        Dim iErr As String = ""
        Dim StrSql As String = "SELECT  AnnoSociale    FROM AgenziaLicenzataria  ORDER BY AnnoSociale"

        Try
            Return Query.Application.Dbbind.PopolaCMS(StrSql, iErr)

        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function

    '--->inserimento
    Public Function _InsertNewRow(ByVal iClasse As Mapping.CMS.APP.AgenziaLicenzataria, ByRef iErr As String) As Boolean
        Dim objEnCulture As New System.Globalization.CultureInfo("en-US", True)
        ' Builds a single INSERT from all of the fields of iClasse. Text values have their quotes
        ' doubled, and most are also trimmed and upper-cased. Email and Sito are only trimmed,
        ' while Part_iva, CodFiscale and Pacchetto are inserted as given. AnnoSociale, NumUtente,
        ' ContImport, ContImportTrend, Idagenzia, GestioneAgenti and AccessiNoConnesso go in
        ' unquoted, so their text forms must be valid SQL literals. The string is built before the
        ' Try, so every property that gets Trim or ToUpper must be non-Nothing; otherwise the
        ' exception reaches the caller instead of iErr. This includes TipoAccesso, whose column
        ' and value the server ignores because they sit behind SQL -- comments.
        Dim iSql As String
        '--inserimento
        iSql = " INSERT INTO AgenziaLicenzataria 
([AnnoSociale],[RagSoc],[RagSoc1],[Indirizzo],[Cap]
,[Citta],[Provincia],[Part_iva],[CodFiscale]
,[TelUff1],[TelUff2],[TelFax],[Email],[Sito]
,[NumUtente],[Pacchetto],[ContImport]
,[ContImportTrend],[Idagenzia],[GestioneAgenti]
,[CodiceKey],AccessiNoConnesso,EmailPec,CodiceSdi,CodiceComunicato
--,TipoAccesso
)
 VALUES 
(" & iClasse.AnnoSociale & ",
'" & iClasse.RagSoc.ToUpper.Trim.Replace("'", "''") & "',
'" & iClasse.RagSoc1.ToUpper.Trim.Replace("'", "''") & "',
'" & iClasse.Indirizzo.ToUpper.Trim.Replace("'", "''") & "',
'" & iClasse.Cap.ToUpper.Trim.Replace("'", "''") & "',
'" & iClasse.Citta.ToUpper.Trim.Replace("'", "''") & "',
'" & iClasse.Provincia.ToUpper.Trim.Replace("'", "''") & "',
'" & Replace(iClasse.Part_iva, "'", "''") & "',
'" & Replace(iClasse.CodFiscale, "'", "''") & "',
'" & iClasse.TelUff1.ToUpper.Trim.Replace("'", "''") & "',
'" & iClasse.TelUff2.ToUpper.Trim.Replace("'", "''") & "',
'" & iClasse.TelFax.ToUpper.Trim.Replace("'", "''") & "',
'" & iClasse.Email.Trim.Replace("'", "''") & "',
'" & iClasse.Sito.Trim.Replace("'", "''") & "',
" & iClasse.NumUtente & ",
'" & Replace(iClasse.Pacchetto, "'", "''") & "',
" & iClasse.ContImport & ",
" & iClasse.ContImportTrend & ",
" & iClasse.Idagenzia & ",
" & iClasse.GestioneAgenti & ",
'" & iClasse.CodiceKey.ToUpper.Trim.Replace("'", "''") & "',
" & iClasse.AccessiNoConnesso & ",
'" & iClasse.EmailPec.ToUpper.Trim.Replace("'", "''") & "',
'" & iClasse.CodiceSdi.ToUpper.Trim.Replace("'", "''") & "',
'" & iClasse.CodiceComunicato.ToUpper.Trim.Replace("'", "''") & "'
--,'" & iClasse.TipoAccesso.ToUpper.Trim.Replace("'", "''") & "'
)"

        Try
            Dim LocalConn As String = PublicVariabili.Connessione._StringheDiConnessione.StringaLicenze

            Dim ConLog As New SqlClient.SqlConnection
            ConLog.ConnectionString = LocalConn
            ' When opening fails, the message carries no exception details, and since the
            ' connection never opened there is nothing to close.
            Try
                If ConLog.State = ConnectionState.Closed Then
                    ConLog.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf _
                        & " Non risulta esserci connessione con il Server" & vbCrLf _
                        & "Impossibile continuare "

                Return False
            End Try

            Dim SQLCmd As SqlClient.SqlCommand = ConLog.CreateCommand()
            SQLCmd.CommandText = iSql
            SQLCmd.Connection = ConLog
            ' The inner Finally closes the connection even when the insert throws. The exception
            ' then reaches the outer Catch, which puts the full ex.ToString text, stack trace
            ' included, into iErr.
            Try
                SQLCmd.ExecuteNonQuery()
            Finally
                If ConLog.State <> ConnectionState.Closed Then ConLog.Close()
            End Try
            Return True
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try
    End Function
    '--->modifica record (codice key)
    Public Function _ModificaCodiceKey(ByVal iCodiceKey As String, ByVal iAnno As Integer, ByRef iErr As String) As Boolean
        Dim objEnCulture As New System.Globalization.CultureInfo("en-US", True)
        ' Sets CodiceKey on every row whose AnnoSociale equals iAnno. The value is stored as
        ' given, without the trimming and upper-casing that _InsertNewRow applies. The method
        ' returns True even when no row has that year, because the count from ExecuteNonQuery is
        ' not read.
        Dim iSql As String =
           " UPDATE  AgenziaLicenzataria     SET  CodiceKey='" & Replace(iCodiceKey, "'", "''") & "'  WHERE  AnnoSociale=" & iAnno
        Try
            Dim LocalConn As String = PublicVariabili.Connessione._StringheDiConnessione.StringaLicenze

            Dim ConLog As New SqlClient.SqlConnection
            ConLog.ConnectionString = LocalConn
            Try
                If ConLog.State = ConnectionState.Closed Then
                    ConLog.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf _
                        & " Non risulta esserci connessione con il Server" & vbCrLf _
                        & "Impossibile continuare "

                Return False
            End Try

            Dim SQLCmd As SqlClient.SqlCommand = ConLog.CreateCommand()
            SQLCmd.CommandText = iSql
            SQLCmd.Connection = ConLog
            Try
                SQLCmd.ExecuteNonQuery()
            Finally
                If ConLog.State <> ConnectionState.Closed Then ConLog.Close()
            End Try
            Return True
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try
    End Function

    '--->modifica record (codiceComunicato)
    Public Function _ModificaCodiceComunicato(ByVal iCodiceComunicato As String, ByVal iAnno As Integer, ByRef iErr As String) As Boolean
        Dim objEnCulture As New System.Globalization.CultureInfo("en-US", True)
        ' Same pattern as _ModificaCodiceKey, applied to CodiceComunicato.
        Dim iSql As String =
           " UPDATE  AgenziaLicenzataria     SET  CodiceComunicato='" & Replace(iCodiceComunicato, "'", "''") & "'  WHERE  AnnoSociale=" & iAnno
        Try
            Dim LocalConn As String = PublicVariabili.Connessione._StringheDiConnessione.StringaLicenze

            Dim ConLog As New SqlClient.SqlConnection
            ConLog.ConnectionString = LocalConn
            Try
                If ConLog.State = ConnectionState.Closed Then
                    ConLog.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf _
                        & " Non risulta esserci connessione con il Server" & vbCrLf _
                        & "Impossibile continuare "

                Return False
            End Try

            Dim SQLCmd As SqlClient.SqlCommand = ConLog.CreateCommand()
            SQLCmd.CommandText = iSql
            SQLCmd.Connection = ConLog
            Try
                SQLCmd.ExecuteNonQuery()
            Finally
                If ConLog.State <> ConnectionState.Closed Then ConLog.Close()
            End Try
            Return True
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try
    End Function

    '--->modifica record (accessi solo a me)
    Public Function _ModificaAccessoNoInternet(ByVal iNumeroAccesso As Integer, ByVal iAnno As Integer, ByRef iErr As String) As Boolean
        Dim objEnCulture As New System.Globalization.CultureInfo("en-US", True)
        ' Stores the integer iNumeroAccesso in AccessiNoConnesso for every row of the given year.
        Dim iSql As String =
           " UPDATE  AgenziaLicenzataria     SET  AccessiNoConnesso=" & iNumeroAccesso & "  WHERE  AnnoSociale=" & iAnno
        Try
            Dim LocalConn As String = PublicVariabili.Connessione._StringheDiConnessione.StringaLicenze

            Dim ConLog As New SqlClient.SqlConnection
            ConLog.ConnectionString = LocalConn
            Try
                If ConLog.State = ConnectionState.Closed Then
                    ConLog.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf _
                        & " Non risulta esserci connessione con il Server" & vbCrLf _
                        & "Impossibile continuare "

                Return False
            End Try

            Dim SQLCmd As SqlClient.SqlCommand = ConLog.CreateCommand()
            SQLCmd.CommandText = iSql
            SQLCmd.Connection = ConLog
            SQLCmd.ExecuteNonQuery()
            If ConLog.State <> ConnectionState.Closed Then ConLog.Close()
            Return True
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try
    End Function
    '--->modifica record (valori enasarco)
    Public Function _ModificaValoriEnasarcoAnno(ByVal AliquotaEna As Double,
                                         ByVal MinimaleMono As Double, ByVal MinimalePluri As Double,
                                         ByVal MassimaleMono As Double, ByVal MassimalePluri As Double,
                                         ByVal iAnno As Integer, ByRef iErr As String) As Boolean
        Dim objEnCulture As New System.Globalization.CultureInfo("en-US", True)
        ' Double.ToString uses the current culture, so under a comma-decimal culture 17.5 becomes
        ' 17,5. Replacing the comma with a point gives 17.5, which SQL reads as one number instead
        ' of splitting the list at the comma. The default format has no group separators, so the
        ' only comma that can appear is the decimal one.
        Dim iSql As String =
           " UPDATE  AgenziaLicenzataria     SET  AliquotaEna=" & AliquotaEna.ToString.Replace(",", ".") & "         ,MinimaleMono=" & MinimaleMono.ToString.Replace(",", ".") & "         ,MinimalePluri=" & MinimalePluri.ToString.Replace(",", ".") & "         ,MassimaleMono=" & MassimaleMono.ToString.Replace(",", ".") & "         ,MassimalePluri=" & MassimalePluri.ToString.Replace(",", ".") & "  WHERE  AnnoSociale=" & iAnno
        Try
            Dim LocalConn As String = PublicVariabili.Connessione._StringheDiConnessione.StringaLicenze

            Dim ConLog As New SqlClient.SqlConnection
            ConLog.ConnectionString = LocalConn
            Try
                If ConLog.State = ConnectionState.Closed Then
                    ConLog.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf _
                        & " Non risulta esserci connessione con il Server" & vbCrLf _
                        & "Impossibile continuare "

                Return False
            End Try

            Dim SQLCmd As SqlClient.SqlCommand = ConLog.CreateCommand()
            SQLCmd.CommandText = iSql
            SQLCmd.Connection = ConLog
            Try
                SQLCmd.ExecuteNonQuery()
            Finally
                If ConLog.State <> ConnectionState.Closed Then ConLog.Close()
            End Try
            Return True
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try
    End Function

    Public Function _cancellaRigaPerAnno(ByVal iAnno As Integer, ByRef iErr As String) As Boolean
        ' Deletes every row for iAnno and returns True even if there were none.
        Dim iSQL = " delete   AgenziaLicenzataria   WHERE  AnnoSociale=" & iAnno

        Try
            Dim LocalConn As String = PublicVariabili.Connessione._StringheDiConnessione.StringaLicenze

            Dim ConLog As New SqlClient.SqlConnection
            ConLog.ConnectionString = LocalConn
            Try
                If ConLog.State = ConnectionState.Closed Then
                    ConLog.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf _
                        & " Non risulta esserci connessione con il Server" & vbCrLf _
                        & "Impossibile continuare "

                Return False
            End Try

            Dim SQLCmd As SqlClient.SqlCommand = ConLog.CreateCommand()
            SQLCmd.CommandText = iSQL
            SQLCmd.Connection = ConLog
            Try
                SQLCmd.ExecuteNonQuery()
            Finally
                If ConLog.State <> ConnectionState.Closed Then ConLog.Close()
            End Try
            Return True
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try
    End Function

    '--->modifica record (Tipo Accesso)
    Public Function _ModificaTipoAccesso(ByVal iTipoAccesso As String, ByVal iAnno As Integer, ByRef iErr As String) As Boolean
        Dim objEnCulture As New System.Globalization.CultureInfo("en-US", True)
        ' Sets TipoAccesso, the column that _InsertNewRow leaves out, for every row of the given
        ' year; quotes are doubled and the value is otherwise stored as given.
        Dim iSql As String =
           " UPDATE  AgenziaLicenzataria     SET  TipoAccesso='" & Replace(iTipoAccesso, "'", "''") & "'  WHERE  AnnoSociale=" & iAnno
        Try
            Dim LocalConn As String = PublicVariabili.Connessione._StringheDiConnessione.StringaLicenze

            Dim ConLog As New SqlClient.SqlConnection
            ConLog.ConnectionString = LocalConn
            Try
                If ConLog.State = ConnectionState.Closed Then
                    ConLog.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf _
                        & " Non risulta esserci connessione con il Server" & vbCrLf _
                        & "Impossibile continuare "

                Return False
            End Try

            Dim SQLCmd As SqlClient.SqlCommand = ConLog.CreateCommand()
            SQLCmd.CommandText = iSql
            SQLCmd.Connection = ConLog
            SQLCmd.ExecuteNonQuery()
            If ConLog.State <> ConnectionState.Closed Then ConLog.Close()
            Return True
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try
    End Function
End Class
End Namespace
