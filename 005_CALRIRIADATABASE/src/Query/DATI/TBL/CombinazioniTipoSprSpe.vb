Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATABASE.PublicVariabili
Imports System.Data.SqlClient

Namespace Query.DATI.TBL
Public Class CombinazioniTipoSprSpe

    ''' <summary>
    ''' Legge dalla tabella
    ''' </summary>
    ''' <param name="iClasse">elenco dei parametri tabella</param>
    ''' <param name="iFlagLike">light select</param>
    ''' <param name="iErr">eventuale errore</param>
    Public Function GetRecord(iClasse As TBL_COMBINAZIONI_TIPO_SPRSPE, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
        ' Every combination row is returned with its three codes and description. No condition is
        ' added to the always-true WHERE 1=1.
        Dim sSQL As String = "SELECT " & _
                             " CodTipoSc," & _
                             " CodSpr," & _
                             " CodSpe," & _
                             " Descrizione  " & _
                             "  FROM CombinazioniTipoSprSpe " & _
                             " WHERE 1=1"

        ' On an exception the caller gets Nothing and only the message text in iErr. The write
        ' methods below give the full exception text instead.
        Try
            Return Application.Dbbind.PopolaDATI(sSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Legge dalla tabella i campi codice e descrizione unendo codspr e codspe
    ''' </summary>
    ''' <param name="iSubQueryCodici">viene opzionalmente passata una subquery list alla clausola in codspr + codspe</param>
    ''' <param name="iErr">eventuale errore</param>
    Public Function GetRecordCodiceDescrizione(ByVal iSubQueryCodici As String, ByRef iErr As String) As DataTable
        ' Codice joins codspr and codspe, with '.' standing in for a NULL. Codspr 'A' with a NULL
        ' codspe gives 'A.', and both NULL gives '..'. DISTINCT folds rows that differ only in
        ' CodTipoSc into one Codice/Descrizione pair.
        Dim sSQL As String = "select distinct ISNULL(codspr,'.') + ISNULL(codspe,'.') Codice,Descrizione  from CombinazioniTipoSprSpe"
        ' iSubQueryCodici is placed verbatim inside IN (...), so it must be a valid SQL value list
        ' or subquery that yields codes in the same joined form. A blank string returns all
        ' combinations. This check sits outside the Try, so a Nothing argument raises a
        ' NullReferenceException to the caller instead of filling iErr.
        If iSubQueryCodici.Trim.Length > 0 Then
            sSQL = sSQL & " where ISNULL(codspr,'.') + ISNULL(codspe,'.')  in (" & iSubQueryCodici & ")"
        End If

        Try
            Return Application.Dbbind.PopolaDATI(sSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Aggiorno la riga partendo dall'ID
    ''' </summary>
    ''' <param name="iClasse">elenco dei parametri tabella</param>
    ''' <param name="iErr">eventuale errore</param>
    Public Function _UpdateRowById(ByVal iClasse As TBL_COMBINAZIONI_TIPO_SPRSPE, ByRef iErr As String) As Boolean

        ' The row is found by the three-part key CodTipoSc, CodSpe and CodSpr, and only
        ' Descrizione is changed.
        Dim sSQL As String = _
                   " Update CombinazioniTipoSprSpe  " & _
                   " set Descrizione             = @Descrizione   " & _
                   " Where CodTipoSc = @CodTipoSc and CodSpe = @CodSpe and CodSpr = @CodSpr"


        ' The connection is declared before the Try so that the Finally can reach it and close it
        ' on every exit. That includes the early return after a failed Open.
        Dim SqlConn As New SqlConnection()
        Try
            Dim strConn As String = Connessione._StringheDiConnessione.StringaDati
            SqlConn.ConnectionString = strConn
            Try
                If SqlConn.State = ConnectionState.Closed Then SqlConn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & _
                       " Non risulta esserci connessione con il Server" & vbCrLf & _
                       "Impossibile continuare "
                Return False
            End Try

            Dim myComm As SqlCommand = SqlConn.CreateCommand
            myComm.CommandText = sSQL
            myComm.Connection = SqlConn
            ' Each code is trimmed, so the key matched is the trimmed form of the caller's values.
            ' If any of the four values is Nothing, Trim throws and the Catch returns False with
            ' the exception text.
            myComm.Parameters.AddWithValue("@CodTipoSc", iClasse.CodTipoSc.Trim)
            myComm.Parameters.AddWithValue("@CodSpr", iClasse.CodSpr.Trim)
            myComm.Parameters.AddWithValue("@CodSpe", iClasse.CodSpe.Trim)
            myComm.Parameters.AddWithValue("@Descrizione", iClasse.Descrizione.Trim)
            myComm.ExecuteNonQuery()
            ' Closing here and again in the Finally does no harm, because the Finally checks the
            ' state first.
            If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
            Return True
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        Finally
            If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
        End Try
    End Function

    ''' <summary>
    ''' inserimento riga
    ''' </summary>
    ''' <param name="iClasse">elenco dei parametri tabella</param>
    ''' <param name="iErr">eventuale errore</param>
    Public Function _InsertNewRow(iClasse As TBL_COMBINAZIONI_TIPO_SPRSPE, ByRef iErr As String) As Boolean
        ' All four columns come from the caller. The column list and the VALUES list name the
        ' parameters in the same order, though SqlClient binds them by name anyway.
        Dim sSQL As String = _
                          " INSERT INTO CombinazioniTipoSprSpe " & _
                                    "( CodTipoSc, CodSpe,  CodSpr,Descrizione ) " & _
                 " VALUES (" & _
                              "@CodTipoSc, @CodSpe, @CodSpr, @Descrizione" & _
                           ")"
        Dim SqlConn As New SqlConnection()
        Try
            Dim strConn As String = Connessione._StringheDiConnessione.StringaDati
            SqlConn.ConnectionString = strConn
            Try
                If SqlConn.State = ConnectionState.Closed Then SqlConn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & _
                       " Non risulta esserci connessione con il Server" & vbCrLf & _
                       "Impossibile continuare "
                Return False
            End Try

            Dim myComm As SqlCommand = SqlConn.CreateCommand
            myComm.CommandText = sSQL
            myComm.Connection = SqlConn
            myComm.Parameters.AddWithValue("@CodTipoSc", iClasse.CodTipoSc.Trim)
            myComm.Parameters.AddWithValue("@CodSpe", iClasse.CodSpe.Trim)
            myComm.Parameters.AddWithValue("@CodSpr", iClasse.CodSpr.Trim)
            myComm.Parameters.AddWithValue("@Descrizione", iClasse.Descrizione.Trim)
            myComm.ExecuteNonQuery()
            If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
            Return True
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        Finally
            ' The Finally also runs after the early Return False and after the Catch, so no path
            ' leaves the connection open.
            If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
        End Try
    End Function
    ''' <summary>
    ''' eliminazione riga
    ''' </summary>
    ''' <param name="iClasse">elenco dei parametri tabella</param>
    ''' <param name="iErr">eventuale errore</param>
    Public Function _DeleteRowById(ByVal iClasse As TBL_COMBINAZIONI_TIPO_SPRSPE, ByRef iErr As String) As Boolean
        ' Only rows that match all three trimmed codes are removed.
        Dim sSQL As String = " Delete From CombinazioniTipoSprSpe " & _
                             " Where CodTipoSc = @CodTipoSc and CodSpe = @CodSpe and CodSpr = @CodSpr "

        Dim SqlConn As New SqlConnection()
        Try
            Dim strConn As String = Connessione._StringheDiConnessione.StringaDati
            SqlConn.ConnectionString = strConn
            Try
                If SqlConn.State = ConnectionState.Closed Then SqlConn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & _
                       " Non risulta esserci connessione con il Server" & vbCrLf & _
                       "Impossibile continuare "
                Return False
            End Try

            Dim myComm As SqlCommand = SqlConn.CreateCommand
            myComm.CommandText = sSQL
            myComm.Connection = SqlConn
            myComm.Parameters.AddWithValue("@CodTipoSc", iClasse.CodTipoSc.Trim)
            myComm.Parameters.AddWithValue("@CodSpe", iClasse.CodSpe.Trim)
            myComm.Parameters.AddWithValue("@CodSpr", iClasse.CodSpr.Trim)
            ' True is returned whether zero or more rows matched the key.
            myComm.ExecuteNonQuery()
            If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
            Return True
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        Finally
            If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
        End Try
    End Function

End Class
End Namespace
