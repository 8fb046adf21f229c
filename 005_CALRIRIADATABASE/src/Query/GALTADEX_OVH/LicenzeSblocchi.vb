' Builds SQL for the Licenze_Sblocchi and GALTADEX_TBL_DOCENTE tables. Reads go through
' Dbbind.PopolaOVH and return a DataTable or a Boolean. Writes take a connection string from
' Dbbind.GetStringaConnessioneOVH and run a single ExecuteNonQuery. Most statements embed values
' as literals with apostrophes doubled. _DeleteRowByCodice_IN instead splits its input with
' DividiElencoValori and binds one parameter per code. The class keeps no state between calls, so
' its methods can be called in any order.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL
Imports CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali

Namespace Query.GALTADEX_OVH
''' <summary>
''' Queries on Licenze_Sblocchi and GALTADEX_TBL_DOCENTE. Each write opens its own connection for the
''' social year and test flag, runs one statement, and reports failure through the return value and
''' iErr.
''' </summary>
Public Class LicenzeSblocchi

    ''' <summary>
    ''' Splits a comma-separated list of codes into values. An item is either quoted, where ''
    ''' stands for one apostrophe and spaces around the quotes are skipped, or bare, where the text
    ''' up to the next comma is trimmed and must not be empty. Malformed input throws
    ''' FormatException: an empty string, a trailing comma, an unclosed quote, or text after a
    ''' closing quote such as 'a'b. Example: " 'O''Neil' , B12" gives O'Neil and B12, and a quoted
    ''' '' gives an empty value.
    ''' </summary>
    Private Shared Function DividiElencoValori(ByVal iElenco As String) As List(Of String)
        Dim valori As New List(Of String)
        Dim i As Integer = 0
        Dim n As Integer = iElenco.Length
        Do
            While i < n AndAlso Char.IsWhiteSpace(iElenco(i))
                i += 1
            End While
            Dim valore As New System.Text.StringBuilder()
            ' Quoted item: the opening quote is consumed, and characters are copied until a lone
            ' quote ends the item.
            If i < n AndAlso iElenco(i) = "'"c Then
                i += 1
                Do
                    ' Reaching the end before a closing quote, as in 'abc, is a format error.
                    If i >= n Then Throw New FormatException("Elenco codici non valido")
                    If iElenco(i) = "'"c Then
                        ' A doubled quote inside a quoted item is an escaped apostrophe, so 'a''b'
                        ' yields a'b.
                        If i + 1 < n AndAlso iElenco(i + 1) = "'"c Then
                            valore.Append("'"c)
                            i += 2
                        Else
                            i += 1
                            Exit Do
                        End If
                    Else
                        valore.Append(iElenco(i))
                        i += 1
                    End If
                Loop
                ' Whitespace after the closing quote is skipped, so 'a' , 'b' parses.
                While i < n AndAlso Char.IsWhiteSpace(iElenco(i))
                    i += 1
                End While
                valori.Add(valore.ToString())
            Else
                ' Bare item: inner spaces are kept and only the ends are trimmed; apostrophes are
                ' copied as they are, since the shown caller binds values as parameters.
                While i < n AndAlso iElenco(i) <> ","c
                    valore.Append(iElenco(i))
                    i += 1
                End While
                Dim testo As String = valore.ToString().Trim()
                ' Rejects empty bare items. This covers an empty or all-blank input, an empty slot
                ' such as a,,b, and a trailing comma.
                If testo.Length = 0 Then Throw New FormatException("Elenco codici non valido")
                valori.Add(testo)
            End If
            If i >= n Then Exit Do
            ' After an item only a comma may follow; the comma is consumed and another item must
            ' come.
            If iElenco(i) <> ","c Then Throw New FormatException("Elenco codici non valido")
            i += 1
        Loop
        Return valori
    End Function


    ''' <summary>
    ''' Returns the Licenze_Sblocchi rows matching the optional filters, or Nothing if an exception
    ''' is thrown. The query starts from WHERE 1=1 so each filter can simply begin with And.
    ''' </summary>
    Public Function GetRecord(ByVal iIdAnnoSociale As Integer, ByVal iAnnoLicenza As Integer, ByVal iidAnagrafica As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim vErr As String = ""


        'costruisco la query per caricare la data table del pannello
        Dim sSQL = "SELECT *     FROM Licenze_Sblocchi  WHERE 1=1"

        ' A zero or negative iidAnagrafica adds no filter; 42 adds "And idAnagrafica =42".
        If iidAnagrafica > 0 Then
            sSQL = sSQL & " And idAnagrafica =" & iidAnagrafica
        End If
        ' The Anno filter is switched on by iIdAnnoSociale but compares Anno with iAnnoLicenza.
        ' With iIdAnnoSociale = 0, rows of every year come back whatever iAnnoLicenza holds.
        If iIdAnnoSociale > 0 Then
            sSQL = sSQL & " And Anno =" & iAnnoLicenza
        End If


        Try
            'apro la connessione con il Server
            Return Dbbind.PopolaOVH(sSQL, iIdAnnoSociale, iFlagTest, vErr)

        Catch ex As Exception
            vErr = ex.Message.ToString

            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Reports whether any Licenze_Sblocchi row has the given CodiceComunicato, compared after
    ''' trimming, so " X1 " matches X1. False covers three cases: a zero count, a missing or empty
    ''' result table, and an exception.
    ''' </summary>
    Public Function CheckExistCodiceComunicato(ByVal iIdAnnoSociale As Integer, ByVal iCodiceComunicato As String, ByVal iFlagTest As Boolean, ByRef iErr As String) As Boolean
        Dim vErr As String = ""


        'costruisco la query per caricare la data table del pannello
        Dim sSQL = "select Count(*)    FROM Licenze_Sblocchi  WHERE CodiceComunicato='" & iCodiceComunicato.Trim().Replace("'", "''") & "'"



        Try
            'apro la connessione con il Server
            Dim dt As DataTable = Dbbind.PopolaOVH(sSQL, iIdAnnoSociale, iFlagTest, vErr)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return False
            ' The single cell holds Count(*), so any value above zero means at least one match.
            If dt.Rows(0)(0) > 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            vErr = ex.Message.ToString

            Return False
        End Try

    End Function


    ''' <summary>
    ''' Overwrites the GALTADEX_TBL_DOCENTE rows whose Codice equals iClasse.Codice trimmed, using
    ''' the fields of iClasse, and stamps DataMod with the server time. Returns False with iErr set
    ''' when the connection cannot be opened or the command fails.
    ''' </summary>
    Public Function _UpdateRowById(ByVal iClasse As TBL_DOCENTE,
                                   ByVal iAnnoSociale As Integer,
                                   ByVal iFlagTest As Boolean,
                                   ByRef iErr As String) As Boolean
        Dim EN_US As New System.Globalization.CultureInfo("en-US", True)


        Dim sSQL As String
        ' Most text fields are trimmed and upper-cased before quoting; Titolo, CodFis,
        ' CodiceGruppoMaterie and both phone numbers keep their case and spacing. The text is
        ' built before the Try, so a Nothing property raises NullReferenceException to the caller
        ' instead of coming back through iErr.
        sSQL = " Update GALTADEX_TBL_DOCENTE  " & _
                "  set Titolo        ='" & Replace(iClasse.Titolo, "'", "''") & "'  " & _
                "    ,nome          ='" & iClasse.Nome.ToUpper.Trim.Replace("'", "''") & "'  " & _
                "    ,Cognome      ='" & iClasse.Cognome.ToUpper.Trim.Replace("'", "''") & "'  " & _
                "    ,Denominazione       ='" & iClasse.Denominazione.ToUpper.Trim.Replace("'", "''") & "'  " & _
                "    ,sesso ='" & iClasse.Sesso.ToUpper.Trim.Replace("'", "''") & "'"

        ' DataNascita is written only for years after 1945, formatted dd/MM/yyyy, so 5 March 1970
        ' becomes 05/03/1970. Otherwise the column keeps its stored value; an unset Date, year 1,
        ' falls in this case.
        If iClasse.DataNascita.Year > 1945 Then
            sSQL = sSQL & ",DataNascita='" & iClasse.DataNascita.ToString("dd/MM/yyyy") & "'"
        End If


        ' Starts with a comma because the optional DataNascita assignment sits between sesso and
        ' ComuneNascita. ISNote is written as 1 or 0, and IdUtente as a bare number.
        sSQL = sSQL & "      ,ComuneNascita  ='" & iClasse.ComuneNascita.ToUpper.Trim.Replace("'", "''") & "'  " & _
                "    ,ProvNascita  ='" & iClasse.ProvNascita.ToUpper.Trim.Replace("'", "''") & "'  " & _
                "    ,CodFis  ='" & Replace(iClasse.CodFis, "'", "''") & "'  " & _
                "    ,CodiceGruppoMaterie  ='" & Replace(iClasse.CodiceGruppoMaterie, "'", "''") & "'  " & _
                "    ,Materia  ='" & iClasse.Materia.ToUpper.Trim.Replace("'", "''") & "'  " & _
                "    ,CodScuole_Scuole  ='" & iClasse.CodScuole_Scuole.ToUpper.Trim.Replace("'", "''") & "'  " & _
                "    ,CodSede_Scuole  ='" & iClasse.CodSede_Scuole.ToUpper.Trim.Replace("'", "''") & "'  " & _
                "    ,Presidenza  ='" & iClasse.Presidenza.ToUpper.Trim.Replace("'", "''") & "'  " & _
                "    ,indirizzo  ='" & iClasse.Indirizzo.ToUpper.Trim.Replace("'", "''") & "'  " & _
                "    ,Comune  ='" & iClasse.Comune.ToUpper.Trim.Replace("'", "''") & "'  " & _
                "    ,Prov  ='" & iClasse.Prov.ToUpper.Trim.Replace("'", "''") & "'  " & _
                "    ,Cap  ='" & iClasse.Cap.ToUpper.Trim.Replace("'", "''") & "'  " & _
                "    ,Telefono1  ='" & Replace(iClasse.Telefono1, "'", "''") & "'  " & _
                "    ,Telefono2  ='" & Replace(iClasse.Telefono2, "'", "''") & "'  " & _
                "    ,TipoTelefono1  ='" & iClasse.TipoTelefono1.ToUpper.Trim.Replace("'", "''") & "'  " & _
                "    ,TipoTelefono2  ='" & iClasse.TipoTelefono2.ToUpper.Trim.Replace("'", "''") & "'  " & _
                "    ,Email  ='" & iClasse.Email.ToUpper.Trim.Replace("'", "''") & "'  " & _
                "    ,GiornoLibero  ='" & iClasse.GiornoLibero.ToUpper.Trim.Replace("'", "''") & "'  " & _
                "    ,Note  ='" & iClasse.Note.ToUpper.Trim.Replace("'", "''") & "'  " & _
            "    ,ISNote  =" & IIf(iClasse.ISNote = True, 1, 0) & "  " & _
                "    ,IdUtente  =" & iClasse.IdUtente & "  " & _
                "    ,Utente  ='" & iClasse.Utente.ToUpper.Trim.Replace("'", "''") & "'" & _
            "      ,DataMod=getdate()" & _
                " Where Codice ='" & iClasse.Codice.Trim.Replace("'", "''") & "'"


        Try
            Dim sStringaConnessione As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)

            Dim myconnection As New SqlConnection
            myconnection.ConnectionString = sStringaConnessione

            '********************************************************************************************
            ' apre la connessione, se c'è qualche problema la connessione 
            '********************************************************************************************
            Try
                ' If the open fails, iErr is replaced with a fixed message and False is returned
                ' before any SQL runs.
                If myconnection.State = ConnectionState.Closed Then
                    myconnection.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & _
                       "Impossibile continuare "

                Return False
            End Try

            'eseguo il comando
            Dim comm As SqlCommand = myconnection.CreateCommand()
            comm.CommandText = sSQL
            comm.Connection = myconnection
            ' The Finally closes the connection even when the statement fails. The exception then
            ' reaches the outer Catch, which stores the full exception text, stack trace included,
            ' in iErr.
            Try
                comm.ExecuteNonQuery()
            Finally
                myconnection.Close()
            End Try


            'chiudo la connessione 
            If myconnection.State <> ConnectionState.Closed Then
                myconnection.Close()
            End If

            ' The affected-row count from ExecuteNonQuery is discarded, so True means the
            ' statement ran, not that a row matched.
            Return True
        Catch ex As Exception

            iErr = ex.ToString

            Return False
        End Try


    End Function
    ''' <summary>
    ''' Inserts one Licenze_Sblocchi row from iClasse, with DataLicenza set by the server's
    ''' getdate() instead of a value from iClasse. Returns True after the insert runs, or False with
    ''' iErr set on a connection or SQL error.
    ''' </summary>
    Public Function _InsertNewRow(ByVal iClasse As CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali.LicenzeSblocchi,
                                ByVal iAnnoSociale As Integer,
                                ByVal iFlagTest As Boolean,
                                ByRef iErr As String) As Boolean
        Dim EN_US As New System.Globalization.CultureInfo("en-US", True)

        Dim sSQL As String

        ' Pacchetto, CodiceKey and the three ConfigurazionePC fields are trimmed and upper-cased.
        ' CodiceComunicato, Notes and NumFat keep their case and spaces and only have apostrophes
        ' doubled.
        sSQL = " INSERT INTO Licenze_Sblocchi " & _
            "([IdAnagrafica],[Anno],[IdDistributore],[Pacchetto],[CodiceKey],[ConfigurazionePC1],[ConfigurazionePC2],[ConfigurazionePC3],[CodiceComunicato],[DataLicenza],[Importo],[Notes],[NumFat],[DataFat],[ImpFat],[Rete]) " & _
                "VALUES (" & iClasse.IdAnagrafica & "," & iClasse.Anno & "," & iClasse.IdDistributore & ",'" & _
                iClasse.Pacchetto.ToUpper.Trim.Replace("'", "''") & "','" & _
                 iClasse.CodiceKey.ToUpper.Trim.Replace("'", "''") & "','" & _
                 iClasse.ConfigurazionePC1.ToUpper.Trim.Replace("'", "''") & "','" & _
                 iClasse.ConfigurazionePC2.ToUpper.Trim.Replace("'", "''") & "','" & _
                 iClasse.ConfigurazionePC3.ToUpper.Trim.Replace("'", "''") & "','" & _
                  Replace(iClasse.CodiceComunicato, "'", "''") & "',getdate(),"
        ' Importo and ImpFat go in as bare numbers. Replacing the comma turns a value rendered
        ' with a decimal comma, such as 12,5, into 12.5, which SQL reads as one number instead of
        ' two values.
        sSQL = sSQL & iClasse.Importo.ToString.Trim.Replace(",", ".") & ",'" & _
                  Replace(iClasse.Notes, "'", "''") & "','" & _
                  Replace(iClasse.NumFat, "'", "''") & "',"
        ' A DataFat after 1945 is written as dd/MM/yyyy text; any earlier year, including an unset
        ' Date, stores NULL.
        If iClasse.DataFat.Year > 1945 Then
            sSQL = sSQL & "'" & iClasse.DataFat.ToString("dd/MM/yyyy") & "',"
        Else
            sSQL = sSQL & "NULL,"
        End If

        sSQL = sSQL & iClasse.ImpFat.ToString.Trim.Replace(",", ".") & ","
        ' Rete is stored as 1 or 0 and is the last value before the closing parenthesis.
        If iClasse.Rete = True Then
            sSQL = sSQL & "1"
        Else
            sSQL = sSQL & "0"
        End If

        sSQL = sSQL & ")"

        Try


            Dim sStringaConnessione As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)

            Dim myconnection As New SqlConnection
            myconnection.ConnectionString = sStringaConnessione
            '********************************************************************************************
            ' apre la connessione, se c'è qualche problema la connessione 
            '********************************************************************************************
            Try
                If myconnection.State = ConnectionState.Closed Then
                    myconnection.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & _
                       "Impossibile continuare "

                Return False
            End Try

            'eseguo il comando
            Dim comm As SqlCommand = myconnection.CreateCommand()
            comm.CommandText = sSQL
            comm.Connection = myconnection
            comm.ExecuteNonQuery()

            'chiudo la connessione 
            If myconnection.State <> ConnectionState.Closed Then
                myconnection.Close()
            End If

            Return True
        Catch ex As Exception

            iErr = ex.ToString

            Return False
        End Try


    End Function

    ''' <summary>
    ''' Deletes every GALTADEX_TBL_DOCENTE row whose codice equals iClasse.Codice trimmed; only
    ''' Codice is read from iClasse. Returns True once the statement runs, or False with iErr set,
    ''' as in _UpdateRowById.
    ''' </summary>
    Public Function _DeleteRowById(ByVal iClasse As TBL_DOCENTE,
                                   ByVal iAnnoSociale As Integer,
                                   ByVal iFlagTest As Boolean,
                                   ByRef iErr As String) As Boolean
        Dim sSQL As String = " Delete From GALTADEX_TBL_DOCENTE " & _
                             " Where codice= '" & iClasse.Codice.Trim.Replace("'", "''") & "'"

        Try
            Dim sStringaConnessione As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)

            Dim myconnection As New SqlConnection
            myconnection.ConnectionString = sStringaConnessione
            '********************************************************************************************
            ' apre la connessione, se c'è qualche problema la connessione 
            '********************************************************************************************
            Try
                If myconnection.State = ConnectionState.Closed Then
                    myconnection.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & _
                       "Impossibile continuare "

                Return False
            End Try

            'eseguo il comando

            Dim comm As SqlCommand = myconnection.CreateCommand()
            comm.CommandText = sSQL
            comm.Connection = myconnection
            Try
                comm.ExecuteNonQuery()
            Finally
                myconnection.Close()
            End Try

            'chiudo la connessione 
            If myconnection.State <> ConnectionState.Closed Then
                myconnection.Close()
            End If

            Return True
        Catch ex As Exception
            iErr = ex.ToString

            Return False
        End Try
    End Function
    ''' <summary>
    ''' Deletes the GALTADEX_TBL_DOCENTE rows whose Codice is in IDIN, a list in
    ''' DividiElencoValori's syntax such as 'A1','B''2',C3. Each code becomes its own parameter, so
    ''' the values never enter the SQL text.
    ''' </summary>
    Public Function _DeleteRowByCodice_IN(ByVal IDIN As String,
                                   ByVal iAnnoSociale As Integer,
                                   ByVal iFlagTest As Boolean,
                                   ByRef iErr As String) As Boolean
        Try
            ' A malformed or Nothing IDIN throws inside the Try, before any connection is made.
            ' The method then returns False with the exception text in iErr.
            Dim valoriIN As List(Of String) = DividiElencoValori(IDIN)
            Dim nomiParametri As New List(Of String)
            ' Names run @Codice0, @Codice1 and so on in list order, so three codes give "Where
            ' Codice in ( @Codice0,@Codice1,@Codice2)".
            For k As Integer = 0 To valoriIN.Count - 1
                nomiParametri.Add("@Codice" & k)
            Next
            Dim sSQL As String = " Delete From GALTADEX_TBL_DOCENTE " & _
                                 " Where Codice in ( " & String.Join(",", nomiParametri) & ")"

            Dim sStringaConnessione As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)

            Dim myconnection As New SqlConnection
            myconnection.ConnectionString = sStringaConnessione
            '********************************************************************************************
            ' apre la connessione, se c'è qualche problema la connessione 
            '********************************************************************************************
            Try
                If myconnection.State = ConnectionState.Closed Then
                    myconnection.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & _
                       "Impossibile continuare "

                Return False
            End Try

            'eseguo il comando
            Dim comm As SqlCommand = myconnection.CreateCommand()
            comm.CommandText = sSQL
            comm.Connection = myconnection
            ' Each value is bound under the name with the same index, and AddWithValue sends it as
            ' a string. SQL Server accepts at most 2100 parameters per command, so a longer list
            ' fails at execution and the method returns False.
            For k As Integer = 0 To valoriIN.Count - 1
                comm.Parameters.AddWithValue(nomiParametri(k), valoriIN(k))
            Next
            Try
                comm.ExecuteNonQuery()
            Finally
                myconnection.Close()
            End Try

            'chiudo la connessione 
            If myconnection.State <> ConnectionState.Closed Then
                myconnection.Close()
            End If

            Return True
        Catch ex As Exception
            iErr = ex.ToString

            Return False
        End Try
    End Function


    ''' <summary>
    ''' Deletes GALTADEX_TBL_DOCENTE rows by a code given as a plain string, trimmed and with
    ''' apostrophes doubled. It behaves like _DeleteRowById but needs no TBL_DOCENTE object.
    ''' </summary>
    Public Function _DeleteRowBy_CodiceDocente(ByVal iCodiceDocente As String,
                                   ByVal iAnnoSociale As Integer,
                                   ByVal iFlagTest As Boolean,
                                   ByRef iErr As String) As Boolean
        Dim sSQL As String = " Delete From GALTADEX_TBL_DOCENTE " & _
                             " Where codice ='" & iCodiceDocente.Trim.Replace("'", "''") & "'"

        Try
            Dim sStringaConnessione As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)

            Dim myconnection As New SqlConnection
            myconnection.ConnectionString = sStringaConnessione
            '********************************************************************************************
            ' apre la connessione, se c'è qualche problema la connessione 
            '********************************************************************************************
            Try
                If myconnection.State = ConnectionState.Closed Then
                    myconnection.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & _
                       "Impossibile continuare "

                Return False
            End Try

            'eseguo il comando
            Dim comm As SqlCommand = myconnection.CreateCommand()
            comm.CommandText = sSQL
            comm.Connection = myconnection
            Try
                comm.ExecuteNonQuery()
            Finally
                myconnection.Close()
            End Try

            'chiudo la connessione 
            If myconnection.State <> ConnectionState.Closed Then
                myconnection.Close()
            End If

            Return True
        Catch ex As Exception
            iErr = ex.ToString

            Return False
        End Try
    End Function

End Class
End Namespace
