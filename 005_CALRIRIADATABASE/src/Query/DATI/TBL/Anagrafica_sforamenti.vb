' Reads and writes the Anagrafica_sforamenti table, which pairs a CauSfo code with a Descrizione.
' GetRecord hands a fixed SELECT to Application.Dbbind.PopolaDATI. Update, insert and delete each
' open their own SqlConnection, run one command, close it in a Finally block and signal failure by
' returning False with text in the ByRef iErr. CauSfo and Descrizione are written into the SQL
' text in some methods and passed as parameters in others.
Imports CALRIRIA.DATABASE.PublicVariabili
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Mapping
Imports System.Data.SqlClient
Imports System.Globalization


Namespace Query.DATI.TBL
Public Class Anagrafica_sforamenti

#Region "SELECT"
    ''' <summary>
    ''' Returns all rows with both columns; the iClasse fields do not filter the result. On an
    ''' exception it returns Nothing with the message in iErr.
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ANAGRAFICA_SFORAMENTI, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
        Dim sWebCount As String

        sWebCount = "SELECT  " & _
                    "CauSfo, " & _
                    "Descrizione    " & _
                          "FROM Anagrafica_sforamenti  WHERE 1=1"

        Try
            Return Application.Dbbind.PopolaDATI(sWebCount, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try

    End Function
#End Region

#Region "UPDATE"
    ''' <summary>
    ''' Rewrites CauSfo and Descrizione on the row whose CauSfo equals the current iClasse.CauSfo.
    ''' Because the SET value comes from the same field, the code itself does not change.
    ''' </summary>
    Public Function _UpdateRowById(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ANAGRAFICA_SFORAMENTI, ByRef iErr As String) As Boolean


        ' The new values are inlined: single quotes are doubled and the result trimmed, so "O'Neil
        ' " becomes 'O''Neil'. This concatenation runs before the Try, so a Nothing CauSfo or
        ' Descrizione raises to the caller instead of filling iErr.
        Dim sStrSql As String = " Update Anagrafica_sforamenti  " & _
            " set CauSfo             ='" & iClasse.CauSfo.Replace("'", "''").Trim & "'" & _
            "      ,Descrizione          ='" & iClasse.Descrizione.Replace("'", "''").Trim & "' Where CauSfo = @CauSfo "

        Try

            '-------------------------------
            ' Apre e chiude la connessione 
            '-------------------------------
            Dim myConnectionString As String = _StringheDiConnessione.StringaDati

            Dim myConnection As New SqlConnection
            myConnection.ConnectionString = myConnectionString
            ' Verifica se la connessione è aperta 
            Try

                If myConnection.State = ConnectionState.Closed Then
                    myConnection.Open()
                End If

            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try

            Dim S As SqlCommand = myConnection.CreateCommand
            S.CommandText = sStrSql
            S.Connection = myConnection
            ' Only @CauSfo appears in the SQL text; it is matched untrimmed against the stored
            ' code.
            S.Parameters.AddWithValue("@CauSfo", If(iClasse.CauSfo, ""))
            S.Parameters.AddWithValue("@Descrizione", If(iClasse.Descrizione, ""))
            Try
                S.ExecuteNonQuery()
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
#End Region

#Region "INSERT"
    ''' <summary>
    ''' Inserts the trimmed, quote-doubled pair as literals in the SQL text. A Nothing field throws
    ''' while the string is built, before the Try.
    ''' </summary>
    Public Function _InsertNewRow(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ANAGRAFICA_SFORAMENTI, ByRef iErr As String) As Boolean

        Dim sStrSql As String = " INSERT INTO Anagrafica_sforamenti" & _
            " ( CauSfo, Descrizione  )" & _
            " " & _
            " VALUES (" & _
            "'" & iClasse.CauSfo.Replace("'", "''").Trim & "','" & iClasse.Descrizione.Replace("'", "''").Trim & "' " & _
            " )"

        Try

            '-------------------------------
            ' Apre e chiude la connessione 
            '-------------------------------
            Dim myConnectionString As String = _StringheDiConnessione.StringaDati

            Dim myConnection As New SqlConnection
            myConnection.ConnectionString = myConnectionString
            ' Verifica se la connessione è aperta 
            Try

                If myConnection.State = ConnectionState.Closed Then
                    myConnection.Open()
                End If

            Catch
                ' As in the other methods, a connection that cannot be opened gives this fixed
                ' message and False.
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try

            Dim S As SqlCommand = myConnection.CreateCommand
            S.CommandText = sStrSql
            S.Connection = myConnection
            Try
                S.ExecuteNonQuery()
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
#End Region

#Region "DELETE"

    ''' <summary>
    ''' Deletes only rows where both the code and the description match exactly, so a row whose
    ''' stored Descrizione differs from iClasse.Descrizione stays in place and True is still
    ''' returned.
    ''' </summary>
    Public Function _DeleteRowById(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ANAGRAFICA_SFORAMENTI, ByRef iErr As String) As Boolean

        Dim sStrSql As String = " Delete From Anagrafica_sforamenti " & _
            " Where CauSfo = @CauSfo and Descrizione = @Descrizione"

        Try

            '-------------------------------
            ' Apre e chiude la connessione 
            '-------------------------------

            Dim myConnectionString As String = _StringheDiConnessione.StringaDati

            Dim myConnection As New SqlConnection
            myConnection.ConnectionString = myConnectionString
            ' Verifica se la connessione è aperta 
            Try

                If myConnection.State = ConnectionState.Closed Then
                    myConnection.Open()
                End If

            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try

            Dim S As SqlCommand = myConnection.CreateCommand
            S.CommandText = sStrSql
            S.Connection = myConnection
            ' Here, unlike in the update and insert methods, a Nothing field becomes an empty
            ' string through If(…, ""), so no exception is raised while the command is built.
            S.Parameters.AddWithValue("@CauSfo", If(iClasse.CauSfo, ""))
            S.Parameters.AddWithValue("@Descrizione", If(iClasse.Descrizione, ""))
            Try
                S.ExecuteNonQuery()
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

#End Region

End Class
End Namespace
