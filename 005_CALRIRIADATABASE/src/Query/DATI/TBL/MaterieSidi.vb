Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATABASE.Query.Application
Imports System.Data.SqlClient
Imports CALRIRIA.DATABASE.PublicVariabili


Namespace Query.DATI.TBL
Partial Public Class MaterieSidi


    ''' <summary>
    ''' Restituisce la ricerca di Record sulla tabella Tbl_MaterieSidi da TBL_MATERIESIDI restituendo una datatable
    ''' </summary>
    ''' <param name="iClasse">Oggetto con i valori di ricerca sulla tabella Tbl_MaterieSidi</param>
    ''' <returns>ritorna una datatable di tipo TBL_MATERIESIDI</returns>
    Public Function GetRecord(iClasse As TBL_MATERIESIDI, iFlagLike As Boolean, ByRef iErr As String) As System.Data.DataTable
        ' "WHERE 1=1" lets each optional filter be appended as " AND ...". CodiceMateriaSidi is
        ' selected but is never used as a filter.
        Dim Sql As String = "SELECT [TipoIstituto] " & vbCrLf &
            "      ,[Classe] " & vbCrLf &
            "      ,[CodiceMateriaSidi] " & vbCrLf &
            "      ,[DescrizioneMateriaSidi] " & vbCrLf &
            "      ,[CodiceMateriaMinisteriale] " & vbCrLf &
            "      ,[SiglaDisc] " & vbCrLf &
            "  FROM [dbo].[Tbl_MaterieSidi] " & vbCrLf &
            " WHERE 1=1"
        ' Classe is filtered only when it is positive. For example, Classe = 3 appends " AND
        ' Classe=3", and Classe = 0 adds nothing.
        Sql += IIf(iClasse.Classe > 0, " AND Classe=" & iClasse.Classe, "")
        ' Text filters are trimmed and compared for exact equality, with single quotes doubled. A
        ' blank field adds no filter. None of these fields may be Nothing, because Trim runs
        ' before the Try.
        Sql += IIf(iClasse.TipoIstituto.Trim.Length > 0, " AND TipoIstituto='" & iClasse.TipoIstituto.Trim.Replace("'", "''") & "'", "")
        Sql += IIf(iClasse.SiglaDisc.Trim.Length > 0, " AND SiglaDisc='" & iClasse.SiglaDisc.Trim.Replace("'", "''") & "'", "")
        Sql += IIf(iClasse.DescrizioneMateriaSidi.Trim.Length > 0, " AND DescrizioneMateriaSidi='" & iClasse.DescrizioneMateriaSidi.Trim.Replace("'", "''") & "'", "")
        Sql += IIf(iClasse.CodiceMateriaMinisteriale.Trim.Length > 0, " AND CodiceMateriaMinisteriale='" & iClasse.CodiceMateriaMinisteriale.Trim.Replace("'", "''") & "'", "")

        Try
            ' Failures are reported as in the other readers: the message goes into iErr and the
            ' result is Nothing.
            GetRecord = Dbbind.PopolaDATI(Sql, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString()
            GetRecord = Nothing
        End Try
    End Function


    ''' <summary>
    ''' The fragments are inserted into the SQL text exactly as given. iWhere must not be blank
    ''' because it follows WHERE directly, while a blank iGroupBy or iOrderBy leaves its clause out.
    ''' </summary>
    Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByRef err As String) As System.Data.DataTable

        Dim Sql As String
        Sql = " SELECT " & iCampi & "   FROM  Tbl_MaterieSidi  WHERE " & iWhere
        If iGroupBy.Trim.Length > 0 Then
            Sql += " Group By " & iGroupBy
        End If
        If iOrderBy.Trim.Length > 0 Then
            Sql += " Order By " & iOrderBy
        End If
        Try
            GetParametrico = Dbbind.PopolaDATI(Sql, err)
        Catch ex As Exception
            err = ex.Message.ToString()
            GetParametrico = Nothing
        End Try

    End Function



    ''' <summary>
    ''' Effettua la Delete fisica di tutte le righe della tabella Tbl_MaterieSidi 
    ''' </summary>
    Public Function _Delete_ALL(ByRef iErr As String) As Boolean

        ' The statement has no WHERE clause, so every row of Tbl_MaterieSidi is removed.
        Dim sSQl As String = " Delete From Tbl_MaterieSidi "

        Dim cnMyCon As New SqlConnection
        Try
            Dim stringaDiconnessione As String
            stringaDiconnessione = _StringheDiConnessione.StringaDati
            cnMyCon.ConnectionString = stringaDiconnessione
            Try
                If cnMyCon.State = ConnectionState.Closed Then
                    cnMyCon.Open()
                End If
            Catch ex As Exception
                iErr = "Attenzione !!!" _
                & vbCrLf & " Non risulta esserci connessione con il Server" _
                & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmdMyCmd As SqlCommand = cnMyCon.CreateCommand
            cmdMyCmd.CommandText = sSQl
            cmdMyCmd.Connection = cnMyCon
            ' The function returns True even when the table was already empty. Errors return
            ' False, with either the connection message or the full exception text.
            cmdMyCmd.ExecuteNonQuery()
            If cnMyCon.State <> ConnectionState.Closed Then
                cnMyCon.Close()
            End If
            Return True
        Catch ex As Exception
            If cnMyCon.State <> ConnectionState.Closed Then cnMyCon.Close()
            iErr = ex.ToString()
            Return False
        End Try

    End Function


End Class
End Namespace
