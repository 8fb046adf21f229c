Option Strict On
Option Explicit On

Imports System.Data.SqlClient
Imports System.Globalization

Imports CALRIRIA.DATABASE.PublicVariabili
Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Query.Application.Dbbind
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

Namespace Query.DATI.TBL
''' <summary>
''' Data access for the AgenzieDistretti table, whose rows are addressed by the pair IdAgenzia and
''' IdProvincia and hold thirty text columns, Dist001 to Dist030. GetRecord passes a fixed query to
''' PopolaDATI. Update, insert and delete each build one statement from a TBL_AGENZIE_DISTRETTI and
''' run it on a new SqlConnection from Connessione._StringheDiConnessione.StringaDati. They report
''' problems through ByRef iErr and a False result. An agency can have one row per province, so both
''' keys are needed to address a row.
''' </summary>
Public Class AgenzieDistretti

    'FUNZIONE DI SELECT DELLA TABELLA
    Public Function GetRecord(iClasse As Mapping.DATI.TBL.TBL_AGENZIE_DISTRETTI, iFlagLike As Boolean, ByRef iErr As String) As DataTable
        Dim RecSet As DataTable
        ' No condition is added after 1=1 and no order is applied. Every row is returned whatever
        ' iClasse and iFlagLike hold, in whatever order the server produces.
        Dim iSQL As String = "SELECT IdAgenzia, IdProvincia, Dist001, Dist002, Dist003, Dist004, Dist005, Dist006, Dist007, Dist008, Dist009, Dist010, Dist011 " &
            "  ,Dist012, Dist013, Dist014, Dist015, Dist016, Dist017, Dist018, Dist019, Dist020, Dist021, Dist022, Dist023, Dist024, Dist025, Dist026, Dist027 " &
            " ,Dist028, Dist029, Dist030  " &
            " FROM AgenzieDistretti " &
            " WHERE 1=1"

        ' An exception from PopolaDATI becomes its Message in iErr and a Nothing result. Callers
        ' must check for Nothing before use.
        Try
            RecSet = PopolaDATI(iSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            RecSet = Nothing
        End Try
        Return (RecSet)
    End Function

    'FUNZIONE UPDATE
    Public Function _UpdateRowById(iClasse As Mapping.DATI.TBL.TBL_AGENZIE_DISTRETTI, ByRef iErr As String) As Boolean
        ' Both key columns are set along with the thirty district values. The WHERE matches those
        ' same keys, so they are rewritten with their own values and the row cannot move to
        ' another agency or province here. District values are uppercased and trimmed with quotes
        ' doubled; a Nothing DistNNN throws before the Try. With IdAgenzia 12 and IdProvincia 5
        ' the statement ends "Where IdAgenzia =12 and idProvincia = 5".
        Dim iSQL As String = " Update AgenzieDistretti  " &
       "  set idAgenzia             ='" & iClasse.IdAgenzia & "'" &
        "      ,idProvincia          ='" & iClasse.IdProvincia & "'" &
        "      ,Dist001                 ='" & iClasse.Dist001.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist002                ='" & iClasse.Dist002.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist003                 ='" & iClasse.Dist003.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist004                ='" & iClasse.Dist004.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist005                 ='" & iClasse.Dist005.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist006                ='" & iClasse.Dist006.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist007                 ='" & iClasse.Dist007.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist008                ='" & iClasse.Dist008.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist009                 ='" & iClasse.Dist009.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist010                ='" & iClasse.Dist010.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist011                 ='" & iClasse.Dist011.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist012                ='" & iClasse.Dist012.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist013                 ='" & iClasse.Dist013.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist014                ='" & iClasse.Dist014.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist015                 ='" & iClasse.Dist015.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist016                ='" & iClasse.Dist016.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist017                 ='" & iClasse.Dist017.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist018                ='" & iClasse.Dist018.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist019                 ='" & iClasse.Dist019.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist020                ='" & iClasse.Dist020.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist021                 ='" & iClasse.Dist021.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist022                ='" & iClasse.Dist022.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist023                ='" & iClasse.Dist023.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist024                ='" & iClasse.Dist024.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist025                ='" & iClasse.Dist025.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist026                ='" & iClasse.Dist026.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist027                ='" & iClasse.Dist027.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist028                ='" & iClasse.Dist028.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist029                ='" & iClasse.Dist029.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Dist030                ='" & iClasse.Dist030.ToUpper.Trim.Replace("'", "''") & "'" &
        " Where IdAgenzia =" & iClasse.IdAgenzia & " and idProvincia = " & iClasse.IdProvincia

        ' A new connection is made for this call only. Open failure returns False with a fixed
        ' message. A command error is caught by the outer Catch after Finally has closed the
        ' connection. A key pair that matches no row still returns True, since the affected count
        ' is not read.
        Try
            Dim stringa_connessione As String = Connessione._StringheDiConnessione.StringaDati
            Dim cn As New SqlConnection
            cn.ConnectionString = stringa_connessione
            Try
                If cn.State = ConnectionState.Closed Then cn.Open()
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try

            Dim cmdLocal As SqlCommand = cn.CreateCommand()
            cmdLocal.CommandText = iSQL
            cmdLocal.Connection = cn
            Try
                cmdLocal.ExecuteNonQuery()
            Finally
                If cn.State <> ConnectionState.Closed Then cn.Close()
            End Try
            Return True
        Catch ex As Exception
            iErr = ex.ToString()
            Return False
        End Try
    End Function

    'FUNZIONE INSERT
    Public Function _InsertNewRow(iClasse As Mapping.DATI.TBL.TBL_AGENZIE_DISTRETTI, ByRef iErr As String) As Boolean
        Dim iSQL As String
        ' The column list names 32 columns and VALUES supplies 32 literals in the same order: the
        ' two keys, then Dist001 to Dist030. Adding or moving a district column means changing
        ' both lists at the same position. The keys are written as quoted literals without quote
        ' doubling.
        iSQL = " INSERT INTO AgenzieDistretti " &
            "( IdAgenzia, IdProvincia, Dist001, Dist002, Dist003, Dist004, Dist005, Dist006, Dist007, Dist008, Dist009, Dist010, Dist011 " &
            " ,Dist012, Dist013, Dist014, Dist015, Dist016, Dist017, Dist018, Dist019, Dist020, Dist021, Dist022, Dist023, Dist024, Dist025, Dist026, Dist027 " &
            " ,Dist028, Dist029, Dist030)  VALUES " &
            "('" & iClasse.IdAgenzia & "'," &
            "'" & iClasse.IdProvincia & "'," &
            "'" & iClasse.Dist001.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist002.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist003.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist004.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist005.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist006.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist007.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist008.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist009.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist010.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist011.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist012.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist013.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist014.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist015.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist016.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist017.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist018.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist019.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist020.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist021.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist022.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist023.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist024.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist025.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist026.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist027.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist028.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist029.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Dist030.ToUpper.Trim.Replace("'", "''") & "')"

        ' A failure such as an existing key pair or an unreachable server returns False. iErr
        ' holds either the fixed connection message or the full exception text.
        Try
            Dim stringa_connessione As String = Connessione._StringheDiConnessione.StringaDati
            Dim cn As New SqlConnection
            cn.ConnectionString = stringa_connessione
            Try
                If cn.State = ConnectionState.Closed Then cn.Open()
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try

            Dim cmdLocal As SqlCommand = cn.CreateCommand()
            cmdLocal.CommandText = iSQL
            cmdLocal.Connection = cn
            Try
                cmdLocal.ExecuteNonQuery()
            Finally
                If cn.State <> ConnectionState.Closed Then cn.Close()
            End Try
            Return True
        Catch ex As Exception
            iErr = ex.ToString()
            Return False
        End Try
    End Function

    'FUNZIONE DELETE
    Public Function _DeleteRowById(iClasse As Mapping.DATI.TBL.TBL_AGENZIE_DISTRETTI, ByRef iErr As String) As Boolean
        ' Both keys must match, so deleting agency 12 in province 5 leaves that agency's rows for
        ' other provinces in place.
        Dim iSQL As String = " Delete From AgenzieDistretti " &
             " Where idAgenzia = " & iClasse.IdAgenzia & " and IdProvincia = " & iClasse.IdProvincia
        ' This follows the same connection handling as the other write methods, and returns True
        ' even when no row matched.
        Try
            Dim stringa_connessione As String = Connessione._StringheDiConnessione.StringaDati
            Dim cn As New SqlConnection
            cn.ConnectionString = stringa_connessione
            Try
                If cn.State = ConnectionState.Closed Then cn.Open()
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try

            Dim cmdLocal As SqlCommand = cn.CreateCommand()
            cmdLocal.CommandText = iSQL
            cmdLocal.Connection = cn
            Try
                cmdLocal.ExecuteNonQuery()
            Finally
                If cn.State <> ConnectionState.Closed Then cn.Close()
            End Try
            Return True
        Catch ex As Exception
            iErr = ex.ToString()
            Return False
        End Try
    End Function
End Class
End Namespace
