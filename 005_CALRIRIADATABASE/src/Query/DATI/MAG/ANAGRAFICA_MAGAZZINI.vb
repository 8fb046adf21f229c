Imports CALRIRIA.DATABASE.Mapping.DATI.MAG
Imports CALRIRIA.DATABASE.Query.Application.Dbbind
Imports CALRIRIA.DATABASE.PublicVariabili.Connessione
Imports System.Data.SqlClient
Imports System.Globalization
Namespace Query.DATI.MAG
''' <summary>
''' Reads and writes MAG_ANAGRAFICA_MAGAZZINI rows, which the update and delete methods identify by
''' the numeric id.
''' </summary>
Public Class ANAGRAFICA_MAGAZZINI

    Function GetRecord(ByVal iClasse As MAG_ANAGRAFICA_MAGAZZINI, ByRef iErr As String) As DataTable

        ' CodiceEsterno is wrapped in isnull, so a NULL comes back as an empty string.
        Dim _Sql As String = "SELECT  id , descrizione , Indirizzo , Civico , Cap , Comune , Provincia,Nazione, " & _
        "        isnull(CodiceEsterno,'') CodiceEsterno,  " & _
        "         FKTIPO, TIPO " & _
        " FROM MAG_ANAGRAFICA_MAGAZZINI " & _
        " WHERE 1=1"

        ' Numeric filters apply only when the value is above 0 and are appended unquoted. Text
        ' filters compare the trimmed, upper-cased column with the trimmed, upper-cased value. For
        ' example, id 5 and Comune "abc" append AND id = 5 AND Upper(Ltrim(Rtrim(Comune)))='ABC'.
        ' Civico, Cap, CodiceEsterno and TIPO are not available as filters.
        _Sql &= IIf(iClasse.id > 0, " AND id = " & iClasse.id, "")
        _Sql &= IIf(iClasse.FKTIPO > 0, " AND FKTIPO = " & iClasse.FKTIPO, "")
        ' IIf evaluates both branches, so Descrizione, Indirizzo, Comune, Provincia and Nazione
        ' must not be Nothing even when the filter is unused. Trim on Nothing throws before the
        ' Try is reached.
        _Sql &= IIf(iClasse.Descrizione.Trim.Length > 0, " AND Upper(Ltrim(Rtrim(Descrizione)))='" & iClasse.Descrizione.Trim.ToUpper.Replace("'", "''") & "'", "")
        _Sql &= IIf(iClasse.Indirizzo.Trim.Length > 0, " AND Upper(Ltrim(Rtrim(Indirizzo)))='" & iClasse.Indirizzo.Trim.ToUpper.Replace("'", "''") & "'", "")
        _Sql &= IIf(iClasse.Comune.Trim.Length > 0, " AND Upper(Ltrim(Rtrim(Comune)))='" & iClasse.Comune.Trim.ToUpper.Replace("'", "''") & "'", "")
        _Sql &= IIf(iClasse.Provincia.Trim.Length > 0, " AND Upper(Ltrim(Rtrim(Provincia)))='" & iClasse.Provincia.Trim.ToUpper.Replace("'", "''") & "'", "")
        _Sql &= IIf(iClasse.Nazione.Trim.Length > 0, " AND Upper(Ltrim(Rtrim(Nazione)))='" & iClasse.Nazione.Trim.ToUpper.Replace("'", "''") & "'", "")
        Try
            Return PopolaDATI(_Sql, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Overwrites every text column of the row with the given id, upper-cased and trimmed, so a
    ''' blank property clears the stored value.
    ''' </summary>
    Public Function _UpdateRowById(ByVal iClasse As MAG_ANAGRAFICA_MAGAZZINI, ByRef iErr As String) As Boolean
        Dim _Sql As String = " Update MAG_ANAGRAFICA_MAGAZZINI   " & _
          "   set descrizione             ='" & iClasse.Descrizione.ToUpper.Trim.Replace("'", "''") & "'" & _
          "      ,Indirizzo          ='" & iClasse.Indirizzo.ToUpper.Trim.Replace("'", "''") & "'" & _
          "      ,Civico             ='" & iClasse.Civico.ToUpper.Trim.Replace("'", "''") & "'" & _
          "      ,Cap                 ='" & iClasse.Cap.ToUpper.Trim.Replace("'", "''") & "'" & _
          "      ,Comune             ='" & iClasse.Comune.ToUpper.Trim.Replace("'", "''") & "'" & _
          "      ,Provincia ='" & iClasse.Provincia.ToUpper.Trim.Replace("'", "''") & "'" & _
          "      ,Nazione  ='" & iClasse.Nazione.ToUpper.Trim.Replace("'", "''") & "'" & _
          "      ,CodiceEsterno  ='" & iClasse.CodiceEsterno.ToUpper.Trim.Replace("'", "''") & "'"
        ' A negative FKTIPO leaves FKTIPO and TIPO as they are; 0 or more writes both. TIPO is
        ' written as given, without the upper-casing and trimming the other columns get.
        If iClasse.FKTIPO >= 0 Then
            _Sql &= ", FKTIPO=" & iClasse.FKTIPO & ",TIPO='" & iClasse.TIPO.Replace("'", "''") & "'"
        End If

        ' If no row has this id, the UPDATE affects nothing and the method still returns True.
        _Sql &= " Where id =" & iClasse.id
        Try
            Dim Stringa As String = _StringheDiConnessione.StringaDati
            Dim myConnection As New SqlConnection
            myConnection.ConnectionString = Stringa
            Try
                If myConnection.State = ConnectionState.Closed Then
                    myConnection.Open()
                End If

            Catch ex As Exception
                ' Open failures give this fixed message. Failures after Open give the full
                ' ex.ToString.
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim myCommand As SqlCommand = myConnection.CreateCommand
            myCommand.CommandText = _Sql
            myCommand.Connection = myConnection
            Try
                myCommand.ExecuteNonQuery()
            Finally
                If myConnection.State <> ConnectionState.Closed Then
                    myConnection.Close()
                End If
            End Try
            Return True
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try

    End Function
    Public Function _InsertNewRow(ByVal iClasse As MAG_ANAGRAFICA_MAGAZZINI, ByRef iErr As String) As Boolean
        ' id is not in the column list, so the new row's id does not come from iClasse. Every text
        ' value is upper-cased and trimmed, TIPO included. FKTIPO is always written, even when
        ' negative, whereas _UpdateRowById skips it in that case.
        Dim _Sql As String = " INSERT INTO MAG_ANAGRAFICA_MAGAZZINI " & _
                             " (descrizione,Indirizzo,Civico, Cap, Comune," & _
                             "                          Provincia,Nazione,CodiceEsterno,Fktipo,Tipo) " & _
                             " VALUES ('" & iClasse.Descrizione.ToUpper.Trim.Replace("'", "''") & "'," & _
                             "'" & iClasse.Indirizzo.ToUpper.Trim.Replace("'", "''") & "'," & _
                             "'" & iClasse.Civico.ToUpper.Trim.Replace("'", "''") & "'," & _
                             "'" & iClasse.Cap.ToUpper.Trim.Replace("'", "''") & "'," & _
                             "'" & iClasse.Comune.ToUpper.Trim.Replace("'", "''") & "'," & _
                          "'" & iClasse.Provincia.ToUpper.Trim.Replace("'", "''") & "'," & _
                             "'" & iClasse.Nazione.ToUpper.Trim.Replace("'", "''") & "'," & _
                             "'" & iClasse.CodiceEsterno.ToUpper.Trim.Replace("'", "''") & "'," & _
                             iClasse.FKTIPO & ",'" & iClasse.TIPO.ToUpper.Trim.Replace("'", "''") & "')"

        Try
            Dim Stringa As String = _StringheDiConnessione.StringaDati
            Dim myConnection As New SqlConnection
            myConnection.ConnectionString = Stringa
            Try
                If myConnection.State = ConnectionState.Closed Then
                    myConnection.Open()
                End If

            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim myCommand As SqlCommand = myConnection.CreateCommand
            myCommand.CommandText = _Sql
            myCommand.Connection = myConnection
            Try
                myCommand.ExecuteNonQuery()
            Finally
                If myConnection.State <> ConnectionState.Closed Then
                    myConnection.Close()
                End If
            End Try
            Return True
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Deletes only the row whose id matches and ignores every other property of iClasse. An id
    ''' that matches nothing still returns True.
    ''' </summary>
    Public Function _DeleteRowById(ByVal iClasse As MAG_ANAGRAFICA_MAGAZZINI, ByRef iErr As String) As Boolean

        Dim _Sql As String = " Delete From MAG_ANAGRAFICA_MAGAZZINI " & _
                              " Where id = " & iClasse.id

        Try
            Dim Stringa As String = _StringheDiConnessione.StringaDati
            Dim myConnection As New SqlConnection
            myConnection.ConnectionString = Stringa
            Try
                If myConnection.State = ConnectionState.Closed Then
                    myConnection.Open()
                End If

            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim myCommand As SqlCommand = myConnection.CreateCommand
            myCommand.CommandText = _Sql
            myCommand.Connection = myConnection
            Try
                myCommand.ExecuteNonQuery()
            Finally
                If myConnection.State <> ConnectionState.Closed Then
                    myConnection.Close()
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
