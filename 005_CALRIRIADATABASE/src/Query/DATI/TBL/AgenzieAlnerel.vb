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
''' Data access for the AgenzieAlnerel table. Each method builds one SQL string from a
''' TBL_AGENZIE_ALNEREL instance and runs it. The two read methods hand the string to PopolaDATI and
''' return a DataTable. Update, insert and delete each open their own SqlConnection from
''' Connessione._StringheDiConnessione.StringaDati. Failures come back through the ByRef iErr string
''' and a Nothing or False result. The strings are built before any Try, so a Nothing text property
''' fails with an exception to the caller instead of setting iErr.
''' </summary>
Public Class AgenzieAlnerel

    'FUNZIONE DI SELECT DELLA TABELLA
    Public Function GetRecord(iClasse As Mapping.DATI.TBL.TBL_AGENZIE_ALNEREL, iFlagLike As Boolean, iOrder As String, ByRef iErr As String) As DataTable
        Dim RecSet As DataTable
        ' The base filter drops rows whose ragsoc is '*' or '+AGENZIA NON CODIFICATA'. "1=1" lets
        ' each optional condition be appended the same way, as " And ...".
        Dim iSQL As String = " " &
            "Select *  " &
            " FROM AgenzieAlnerel " &
            " WHERE 1=1 and ragsoc not in ('*', '+AGENZIA NON CODIFICATA')"

        ' Codice is added only when it is not empty, so an empty or Nothing Codice returns every
        ' row. Doubling quotes keeps O'NEIL as one literal: And Codice='O''NEIL'.
        If Not String.IsNullOrEmpty(iClasse.Codice) Then
            iSQL = iSQL & " And Codice='" & iClasse.Codice.Replace("'", "''") & "'"
        End If
        ' iOrder is appended as given: "RagSoc" yields "... order By RagSoc". It must not be
        ' Nothing, because Trim is called on it; a blank value adds no ordering.
        If iOrder.Trim.Length > 0 Then iSQL = iSQL & " order By " & iOrder

        ' Any exception from PopolaDATI is turned into its Message in iErr and a Nothing result,
        ' so callers must test for Nothing before reading rows.
        Try
            RecSet = PopolaDATI(iSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            RecSet = Nothing
        End Try
        Return (RecSet)
    End Function


    'FUNZIONE DI SELECT COMPLETA DELLE PK
    Public Function GetRecordCompleto(iClasse As Mapping.DATI.TBL.TBL_AGENZIE_ALNEREL, iFlagLike As Boolean, iOrder As String, ByRef iErr As String) As DataTable
        Dim RecSet As DataTable
        ' The filters match GetRecord, but the left joins add Province and Comuni columns. An
        ' agency with no matching province or comune is still returned, with nulls in those
        ' columns.
        Dim iSQL As String = " " &
            "Select *  " &
            " FROM AgenzieAlnerel  " &
            " left join Province on  AgenzieAlnerel.IdProvincia= Province.IDProvincia  " &
            "  Left join Comuni on AgenzieAlnerel.IdComune=Comuni.Idcomune" &
            " WHERE 1=1 and ragsoc not in ('*', '+AGENZIA NON CODIFICATA')"

        If Not String.IsNullOrEmpty(iClasse.Codice) Then
            iSQL = iSQL & " And Codice='" & iClasse.Codice.Replace("'", "''") & "'"
        End If
        If iOrder.Trim.Length > 0 Then iSQL = iSQL & " order By " & iOrder

        Try
            RecSet = PopolaDATI(iSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            RecSet = Nothing
        End Try
        Return (RecSet)
    End Function

    'FUNZIONE UPDATE
    Public Function _UpdateRowById(iClasse As Mapping.DATI.TBL.TBL_AGENZIE_ALNEREL, ByRef iErr As String) As Boolean
        ' Every listed column of the row with this IdAgenziaAlnerel is overwritten. Text values
        ' are uppercased and trimmed, except Indirizzo, which keeps its case and spacing. Codice
        ' is not in the SET list, so an update never changes it. Values such as IdSezione, CodAgg
        ' and IdComune go in as quoted literals without quote doubling.
        Dim iSQL As String = " Update AgenzieAlnerel  " &
       "  set IdSezione             ='" & iClasse.IdSezione & "'" &
        "      ,Data          ='" & iClasse.Data.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Note                 ='" & iClasse.Note.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,DisPro             ='" & iClasse.DisPro.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,CodAgg ='" & iClasse.CodAgg & "'" &
        "      ,CodCli  ='" & iClasse.CodCli.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,RagSoc  ='" & iClasse.RagSoc.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Indirizzo  ='" & iClasse.Indirizzo.Replace("'", "''") & "'" &
        "      ,Cap  ='" & iClasse.Cap.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,IdComune  ='" & iClasse.IdComune & "'" &
        "      ,IdProvincia  ='" & iClasse.IdProvincia & "'" &
        "      ,IdRegione  ='" & iClasse.IdRegione & "'" &
        "      ,Piva  ='" & iClasse.Piva.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Telefono  ='" & iClasse.Telefono.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Telefono2  ='" & iClasse.Telefono2.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Fax  ='" & iClasse.Fax.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Email  ='" & iClasse.Email.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Sito  ='" & iClasse.Sito.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Flag_dg  ='" & iClasse.Flag_dg.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,FlagSta  ='" & iClasse.FlagSta.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Adoz  ='" & iClasse.Adoz & "'" &
        "      ,ggAper  ='" & iClasse.ggAper.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,OraAper  ='" & iClasse.OraAper.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Memo1  ='" & iClasse.Memo1.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,MemoPro  ='" & iClasse.MemoPro.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Esport  ='" & iClasse.Esport.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,Controllo  ='" & iClasse.Controllo.ToUpper.Trim.Replace("'", "''") & "'" &
        "      ,ContEsport  ='" & iClasse.ContEsport & "'" &
        "      ,TipoExportScuola  ='" & iClasse.TipoExportScuola & "'" &
        "      ,ContEsportTrend  ='" & iClasse.ContEsportTrend & "'" &
        "      ,FlagDistretti  ='" & iClasse.FlagDistretti & "'" &
        " Where IdAgenziaAlnerel =" & iClasse.IdAgenziaAlnerel

        Try
            ' A new connection is opened for each call and closed before returning, so no
            ' connection state is shared between calls.
            Dim stringa_connessione As String = Connessione._StringheDiConnessione.StringaDati
            Dim cn As New SqlConnection
            cn.ConnectionString = stringa_connessione
            Try
                ' An Open failure returns False with a fixed message, not the exception text, so
                ' the caller cannot tell the cause from iErr.
                If cn.State = ConnectionState.Closed Then cn.Open()
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try

            Dim cmdLocal As SqlCommand = cn.CreateCommand()
            cmdLocal.CommandText = iSQL
            cmdLocal.Connection = cn
            ' Finally closes the connection whether or not the command succeeds. A command error
            ' then reaches the outer Catch. No affected-row count is checked, so an id that
            ' matches no row still returns True.
            Try
                cmdLocal.ExecuteNonQuery()
            Finally
                If cn.State <> ConnectionState.Closed Then cn.Close()
            End Try
            Return True
        Catch ex As Exception
            ' Unlike the read methods, iErr gets the full ex.ToString(), including type and stack
            ' trace, not just the message.
            iErr = ex.ToString()
            Return False
        End Try
    End Function

    'FUNZIONE INSERT
    Public Function _InsertNewRow(iClasse As Mapping.DATI.TBL.TBL_AGENZIE_ALNEREL, ByRef iErr As String) As Boolean
        Dim iSQL As String
        ' The column list and VALUES must stay aligned by position; for example, Note is 19th in
        ' both. IdAgenziaAlnerel is not supplied, so the database must give it a value. Codice is
        ' written here, uppercased. Piva and Telefono are trimmed but not uppercased. Indirizzo is
        ' uppercased here, though the update keeps its case.
        iSQL = " INSERT INTO AgenzieAlnerel " &
            "( IdSezione, Data, DisPro, Codice, CodAgg, CodCli, RagSoc, Indirizzo, Cap, IdComune, " &
            " IdProvincia, IdRegione, Piva, Telefono, Telefono2, Fax, Email, Sito, Note, Flag_dg, FlagSta, Adoz, ggAper, OraAper, Memo1, MemoPro, Esport, Controllo " &
            " ,ContEsport, TipoExportScuola, ContEsportTrend, FlagDistretti)  VALUES " &
            "('" & iClasse.IdSezione & "'," &
            "'" & iClasse.Data.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.DisPro.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Codice.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.CodAgg & "'," &
            "'" & iClasse.CodCli.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.RagSoc.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Indirizzo.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Cap.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.IdComune & "'," &
            "'" & iClasse.IdProvincia & "'," &
            "'" & iClasse.IdRegione & "'," &
            "'" & iClasse.Piva.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Telefono.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Telefono2.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Fax.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Email.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Sito.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Note.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Flag_dg.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.FlagSta.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Adoz & "'," &
            "'" & iClasse.ggAper.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.OraAper.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Memo1.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.MemoPro.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Esport.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.Controllo.ToUpper.Trim.Replace("'", "''") & "'," &
            "'" & iClasse.ContEsport & "'," &
            "'" & iClasse.TipoExportScuola & "'," &
            "'" & iClasse.ContEsportTrend & "'," &
            "'" & iClasse.FlagDistretti & "')"


        ' This uses the same connection handling as _UpdateRowById. A failed insert, such as a
        ' constraint violation, comes back as False with the full exception text in iErr.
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
    Public Function _DeleteRowById(iClasse As Mapping.DATI.TBL.TBL_AGENZIE_ALNEREL, ByRef iErr As String) As Boolean
        ' Only the row with this IdAgenziaAlnerel is removed. An id that matches nothing deletes
        ' nothing and still returns True.
        Dim iSQL As String = " Delete From AgenzieAlnerel " &
             " Where IdAgenziaAlnerel = " & iClasse.IdAgenziaAlnerel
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
