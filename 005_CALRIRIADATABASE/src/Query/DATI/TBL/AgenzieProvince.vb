' Reads and writes rows of the AgenzieProvince table, each keyed by the pair IdAgenzia and
' IdProvincia and carrying scuoleSU, scuoleMM, scuoleEE and CodEd. The two SELECT methods build
' SQL text, optionally filtered by agency, and pass it to Application.Dbbind.PopolaDATI, which
' returns a DataTable. The insert, update and delete methods each open their own SqlConnection
' from _StringheDiConnessione.StringaDati, run one command and close it in a Finally block. They
' report failure by returning False with a message in the ByRef iErr. No state is shared between
' calls, so the methods can be called in any order.
Imports CALRIRIA.DATABASE.PublicVariabili
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Mapping
Imports System.Data.SqlClient
Imports System.Globalization


Namespace Query.DATI.TBL
Public Class AgenzieProvince

    ''' <summary>
    ''' Turns Nothing into an empty string so that AddWithValue always gets a value; any other
    ''' value, including 0, is returned unchanged.
    ''' </summary>
    Private Shared Function ValoreParametro(ByVal iValore As Object) As Object
        If iValore Is Nothing Then
            Return ""
        End If
        Return iValore
    End Function

#Region "SELECT"
    ''' <summary>
    ''' Returns the link rows, for all agencies or for one; on an exception it returns Nothing and
    ''' puts only the exception message in iErr.
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_AGENZIE_PROVINCE, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
        Dim sWebCount As String

        ' WHERE 1=1 lets the optional filter below always begin with And, whether or not it is
        ' added.
        sWebCount = "SELECT IdAgenzia, IdProvincia         , scuoleSU        ,scuoleMM, scuoleEE, CodEd   FROM AgenzieProvince  WHERE 1=1"

        ' Only a positive IdAgenzia filters: with 7 the text ends "WHERE 1=1 And IdAgenzia=7",
        ' while with 0 or a negative value a blank is appended and every row is returned.
        sWebCount += IIf(iClasse.IdAgenzia > 0, " And IdAgenzia=" & iClasse.IdAgenzia, " ")

        Try
            ' Errors reported by PopolaDATI itself come back through the same iErr passed on here.
            Return Application.Dbbind.PopolaDATI(sWebCount, iErr)

        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Joins the link rows to Province to list each province with its school columns. Distinct
    ''' collapses rows that repeat the same province and school values, which can happen across
    ''' agencies when no agency filter is applied.
    ''' </summary>
    Public Function GetElencoProvince(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_AGENZIE_PROVINCE, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable

        Dim sWebCount As String = "Select  Distinct         Province.IdProvincia,Province.Provincia,Province.NomeProvincia ,SCUOLESU,SCUOLEMM,SCUOLEEE  " & _
                                    " FROM  AgenzieProvince,Province " & _
                                    " WHERE  AgenzieProvince.IdProvincia=Province.IDProvincia"

        ' Same rule as in GetRecord: a positive IdAgenzia limits the list to that agency's
        ' provinces, and any other value returns the provinces of all agencies.
        sWebCount += IIf(iClasse.IdAgenzia > 0, " And IdAgenzia=" & iClasse.IdAgenzia, " ")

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
    ''' Writes new school values and CodEd for the row matched by IdAgenzia and IdProvincia. Returns
    ''' True whenever the statement runs without an exception, even if no row matched.
    ''' </summary>
    Public Function _UpdateRowById(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_AGENZIE_PROVINCE, ByRef iErr As String) As Boolean


        ' The key columns are set to the same parameters used in the WHERE clause, so they keep
        ' their values, and this method cannot move a row to another agency or province.
        Dim sStrSql As String = " Update AgenzieProvince  " & _
            " set idAgenzia             = @IdAgenzia" & _
            "      ,idProvincia          = @IdProvincia" & _
            "      ,scuoleSU                 = @ScuoleSU" & _
            "      ,scuoleMM                = @ScuoleMM" & _
            "      ,scuoleEE                 = @ScuoleEE" & _
            "      ,CodEd                = @CodEd" & _
            " Where IdAgenzia = @IdAgenzia and idProvincia = @IdProvincia"

        Try

            '-------------------------------
            ' Apre e chiude la connessione 
            '-------------------------------
            Dim myConnectionString As String = _StringheDiConnessione.StringaDati

            Dim myConnection As New SqlConnection
            myConnection.ConnectionString = myConnectionString
            ' Verifica se la connessione è aperta 
            Try

                ' A failure to open is turned into a fixed message in iErr with False returned,
                ' without the exception details.
                If myConnection.State = ConnectionState.Closed Then
                    myConnection.Open()
                End If

            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try

            Try
                Dim S As SqlCommand = myConnection.CreateCommand
                S.CommandText = sStrSql
                S.Connection = myConnection
                ' Values are sent as parameters rather than pasted into the SQL text, so quotes in
                ' CodEd need no escaping here.
                S.Parameters.AddWithValue("@IdAgenzia", ValoreParametro(iClasse.IdAgenzia))
                S.Parameters.AddWithValue("@IdProvincia", ValoreParametro(iClasse.IdProvincia))
                S.Parameters.AddWithValue("@ScuoleSU", ValoreParametro(iClasse.ScuoleSU))
                S.Parameters.AddWithValue("@ScuoleMM", ValoreParametro(iClasse.ScuoleMM))
                S.Parameters.AddWithValue("@ScuoleEE", ValoreParametro(iClasse.ScuoleEE))
                S.Parameters.AddWithValue("@CodEd", ValoreParametro(iClasse.CodEd))
                S.ExecuteNonQuery()

            Finally
                ' The inner Finally closes the connection even when ExecuteNonQuery throws; the
                ' exception then reaches the outer Catch.
                If myConnection.State <> ConnectionState.Closed Then
                    myConnection.Close()
                End If
            End Try

            Return True

        Catch ex As Exception
            ' ex.ToString, unlike ex.Message in the SELECT methods, puts the exception type and
            ' stack trace in iErr as well.
            iErr = ex.ToString
            Return False
        End Try


    End Function
#End Region

#Region "INSERT"
    ''' <summary>
    ''' Adds one row with all six columns taken from iClasse. An insert that the database rejects,
    ''' for example on a duplicate key if one is defined, surfaces through the outer Catch as False.
    ''' </summary>
    Public Function _InsertNewRow(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_AGENZIE_PROVINCE, ByRef iErr As String) As Boolean

        Dim sStrSql As String = " INSERT INTO AgenzieProvince" & _
            " ( IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd" & _
            " " & _
            " )" & _
            " " & _
            " VALUES (" & _
            "@IdAgenzia,@IdProvincia,@ScuoleSU,@ScuoleMM,@ScuoleEE,@CodEd" & _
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
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try

            Try
                Dim S As SqlCommand = myConnection.CreateCommand
                S.CommandText = sStrSql
                S.Connection = myConnection
                S.Parameters.AddWithValue("@IdAgenzia", ValoreParametro(iClasse.IdAgenzia))
                S.Parameters.AddWithValue("@IdProvincia", ValoreParametro(iClasse.IdProvincia))
                S.Parameters.AddWithValue("@ScuoleSU", ValoreParametro(iClasse.ScuoleSU))
                S.Parameters.AddWithValue("@ScuoleMM", ValoreParametro(iClasse.ScuoleMM))
                S.Parameters.AddWithValue("@ScuoleEE", ValoreParametro(iClasse.ScuoleEE))
                S.Parameters.AddWithValue("@CodEd", ValoreParametro(iClasse.CodEd))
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
    ''' Removes at most the rows matching both IdAgenzia and IdProvincia; zero matching rows still
    ''' returns True.
    ''' </summary>
    Public Function _DeleteRowById(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_AGENZIE_PROVINCE, ByRef iErr As String) As Boolean

        Dim sStrSql As String = " Delete From AgenzieProvince " & _
            " Where idAgenzia = @IdAgenzia and IdProvincia = @IdProvincia"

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

            Try
                Dim S As SqlCommand = myConnection.CreateCommand
                S.CommandText = sStrSql
                S.Connection = myConnection
                S.Parameters.AddWithValue("@IdAgenzia", ValoreParametro(iClasse.IdAgenzia))
                S.Parameters.AddWithValue("@IdProvincia", ValoreParametro(iClasse.IdProvincia))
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
    ''' <summary>
    ''' Removes every province link of one agency in a single statement; an agency with no rows
    ''' still gives True.
    ''' </summary>
    Public Function _DeleteTutteByIdAgenzia(ByVal iidAgenzia As Integer, ByRef iErr As String) As Boolean

        ' The Integer argument is written straight into the SQL text, so 12 yields "Where
        ' idAgenzia = 12"; no parameter is used.
        Dim sStrSql As String = " Delete From AgenzieProvince " & _
            " Where idAgenzia = " & iidAgenzia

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

            Try
                Dim S As SqlCommand = myConnection.CreateCommand
                S.CommandText = sStrSql
                S.Connection = myConnection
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
