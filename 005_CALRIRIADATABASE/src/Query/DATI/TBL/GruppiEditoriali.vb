' Reads and writes the GruppiEditoriali table, whose rows carry CODRED, CODAGG and the group name
' RAGGEDIT. GetRecord returns all rows through Dbbind.PopolaDATI, ordered only when iOrderBy is
' non-blank. Update, insert and delete each open a connection on the shared data connection
' string, run one parameterized statement and close it again. They return True or False, with
' error text in iErr.
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATABASE.Query.Application
Namespace Query.DATI.TBL
Public Class GruppiEditoriali
#Region "Metodi Tabella"
  ''' <summary>
  ''' Returns all rows. iOrderBy is appended to the SQL exactly as written and must not be Nothing,
  ''' because its Trim sits outside the Try.
  ''' </summary>
  Public Function GetRecord(ByVal iClasse As TBL_GruppiEditoriali, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
    Dim _StrSql As String = "SELECT  CODRED, CODAGG, RAGGEDIT  FROM GruppiEditoriali  WHERE 1=1"
    If iOrderBy.Trim().Length > 0 Then
      _StrSql = _StrSql & " Order By " & iOrderBy
    End If


    Try
      Return Dbbind.PopolaDATI(_StrSql, iErr)
    Catch ex As Exception
      ' Only the exception message is kept here, whereas the write methods store the full
      ' exception text.
      iErr = ex.Message.ToString()
      Return Nothing
    End Try
  End Function

  ''' <summary>
  ''' Changes RAGGEDIT only. The row is located by the pair CODRED and CODAGG, so both must equal
  ''' the stored values; a pair with no row still returns True.
  ''' </summary>
  Public Function _UpdateRowById(ByVal iClasse As TBL_GruppiEditoriali, ByRef iErr As String) As Boolean
    Dim _StrSql As String = " Update GruppiEditoriali   " _
                      & " set  " _
                      & "     RAGGEDIT          =@RAGGEDIT" _
                      & " Where CODRED = @CODRED and CODAGG = @CODAGG"

    Dim cnIST As SqlClient.SqlConnection = New SqlClient.SqlConnection
    Try
      Dim cnString As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
      cnIST.ConnectionString = cnString
      Try
        If cnIST.State = ConnectionState.Closed Then cnIST.Open()
      Catch
        iErr = "Attenzione !!!" & vbNewLine & " Non risulta esserci connessione con il Server" & vbNewLine & "Impossibile continuare "
        Return False
      End Try

      Dim _Com As SqlClient.SqlCommand = cnIST.CreateCommand

      _Com.CommandText = _StrSql
      _Com.Connection = cnIST
      ' RAGGEDIT is trimmed, so it must not be Nothing; otherwise the NullReferenceException is
      ' caught and False is returned.
      _Com.Parameters.AddWithValue("@RAGGEDIT", iClasse.RAGGEDIT.Trim())
      _Com.Parameters.AddWithValue("@CODRED", iClasse.CODRED)
      _Com.Parameters.AddWithValue("@CODAGG", iClasse.CODAGG)
      _Com.ExecuteNonQuery()
      If cnIST.State <> ConnectionState.Closed Then cnIST.Close()
      Return True
    Catch ex As Exception
      If cnIST.State <> ConnectionState.Closed Then cnIST.Close()
      iErr = ex.ToString
      Return False
    End Try

  End Function
  ''' <summary>
  ''' Inserts the three values as given, with CODRED and CODAGG untrimmed. Any rejection by the
  ''' database comes back as False with the exception text.
  ''' </summary>
  Public Function _InsertNewRow(ByVal iClasse As TBL_GruppiEditoriali, ByRef iErr As String) As Boolean
    Dim _StrSql As String = " INSERT INTO GruppiEditoriali ( CODRED, CODAGG, RAGGEDIT )" _
                      & " VALUES (@CODRED, @CODAGG, @RAGGEDIT)"

    Dim cnIST As SqlClient.SqlConnection = New SqlClient.SqlConnection
    Try
      Dim cnString As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
      cnIST.ConnectionString = cnString
      Try
        If cnIST.State = ConnectionState.Closed Then cnIST.Open()
      Catch
        iErr = "Attenzione !!!" & vbNewLine & " Non risulta esserci connessione con il Server" & vbNewLine & "Impossibile continuare "
        Return False
      End Try

      Dim _Com As SqlClient.SqlCommand = cnIST.CreateCommand

      _Com.CommandText = _StrSql
      _Com.Connection = cnIST
      _Com.Parameters.AddWithValue("@CODRED", iClasse.CODRED)
      _Com.Parameters.AddWithValue("@CODAGG", iClasse.CODAGG)
      _Com.Parameters.AddWithValue("@RAGGEDIT", iClasse.RAGGEDIT.Trim())
      _Com.ExecuteNonQuery()
      If cnIST.State <> ConnectionState.Closed Then cnIST.Close()
      Return True
    Catch ex As Exception
      If cnIST.State <> ConnectionState.Closed Then cnIST.Close()
      iErr = ex.ToString
      Return False
    End Try

  End Function
  ''' <summary>
  ''' Matches on CODRED alone, unlike the update, so every row with that CODRED is removed whatever
  ''' its CODAGG.
  ''' </summary>
  Public Function _DeleteRowById(ByVal iClasse As TBL_GruppiEditoriali, ByRef iErr As String) As Boolean
    Dim _StrSql As String = " Delete From GruppiEditoriali " _
                      & " Where CODRED = @CODRED"

    Dim cnIST As SqlClient.SqlConnection = New SqlClient.SqlConnection
    Try
      Dim cnString As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
      cnIST.ConnectionString = cnString
      Try
        If cnIST.State = ConnectionState.Closed Then cnIST.Open()
      Catch
        iErr = "Attenzione !!!" & vbNewLine & " Non risulta esserci connessione con il Server" & vbNewLine & "Impossibile continuare "
        Return False
      End Try

      Dim _Com As SqlClient.SqlCommand = cnIST.CreateCommand

      _Com.CommandText = _StrSql
      _Com.Connection = cnIST
      _Com.Parameters.AddWithValue("@CODRED", iClasse.CODRED)
      ' True is returned whether zero, one or several rows were deleted, since the affected-row
      ' count is not read.
      _Com.ExecuteNonQuery()
      If cnIST.State <> ConnectionState.Closed Then cnIST.Close()
      Return True
    Catch ex As Exception
      If cnIST.State <> ConnectionState.Closed Then cnIST.Close()
      iErr = ex.ToString
      Return False
    End Try

  End Function
#End Region
End Class
End Namespace
