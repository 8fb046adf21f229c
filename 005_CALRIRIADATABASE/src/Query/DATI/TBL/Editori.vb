' Reads and writes rows of the Editori table on SQL Server. The three read methods build a SELECT
' text, append an ORDER BY clause only when one is given, and pass it to Dbbind.PopolaDATI. They
' return the resulting DataTable, or Nothing with iErr set. Update, insert and delete each open
' their own SqlConnection on the shared data connection string and bind the TBL_EDITORI values as
' named parameters. Each runs one statement, closes the connection and reports the outcome as a
' Boolean, with error text in iErr. No state is kept between calls.
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATABASE.Query.Application
Namespace Query.DATI.TBL
Public Class Editori
#Region "Metodi Tabella"
  ''' <summary>
  ''' Returns every row of Editori with all eighteen columns, because WHERE 1=1 matches each row;
  ''' only the optional ordering shapes the result.
  ''' </summary>
  Public Function GetRecord(ByVal iClasse As TBL_EDITORI, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
    Dim _StrSql As String = "SELECT  CODED, CODAGG, SIGLA, EDITORE, EDITOREAIE, INDI, CAP, COMUNE, PRO, GESTITO, CODEDALT,   DISTRIB, RAGGEDI, TEL, TEL2, FAX, INTERNET, EMAIL   FROM Editori  WHERE 1=1"
    ' iOrderBy is appended to the SQL exactly as written, so it must be a valid column list such
    ' as "EDITORE, CODED". It must not be Nothing: this Trim runs outside the Try, so the
    ' exception would reach the caller instead of iErr.
    If iOrderBy.Trim().Length > 0 Then
      _StrSql = _StrSql & " order By " & iOrderBy
    End If


    Try
      Return Dbbind.PopolaDATI(_StrSql, iErr)
    Catch ex As Exception
      ' Only exceptions escaping PopolaDATI land here, and iErr gets the message alone rather than
      ' the full exception text that the write methods report.
      iErr = ex.Message.ToString()
      Return Nothing
    End Try
  End Function
  ''' <summary>
  ''' Lists code and name of the publishers that have at least one book in libri whose ISBN appears
  ''' in adozioni. A publisher with several adopted books still appears once, since IN tests
  ''' membership and does not join rows.
  ''' </summary>
  Public Function GetRecordConAdozioni(  ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
    Dim _StrSql As String = "SELECT  CODED,  EDITORE  FROM Editori  WHERE coded in (     select coded from libri       where codisbn in (        select codisbn from adozioni)  ) "
    If iOrderBy.Trim().Length > 0 Then
      _StrSql = _StrSql & " order By " & iOrderBy
    End If


    Try
      Return Dbbind.PopolaDATI(_StrSql, iErr)
    Catch ex As Exception
      iErr = ex.Message.ToString()
      Return Nothing
    End Try
  End Function
  Public Function GetRecordConAdozioniConGRuppo(  ByVal iOrderBy As String, ByRef iErr As String) As DataTable
    ' CodRaggruppato gives each publisher a group key. RAGGEDI 0, 100000 or NULL yield the
    ' publisher's own CODED, and any other value is used as is: CODED 42 with RAGGEDI 0 gives 42,
    ' and with RAGGEDI 7 gives 7. The left join keeps publishers with no matching GruppiEditoriali
    ' row, and Gruppo then falls back to the publisher name. A NULL SIGLA becomes an empty string.
    Dim _StrSql As String = "select  Editori.Coded ,ISNULL(Editori.SIGLA,'') SIGLA,Editori.editore, 
		case 
			when Editori.RAGGEDI=0 then editori.coded 
			when Editori.RAGGEDI=100000 then editori.coded 
			else isnull(Editori.RAGGEDI,editori.coded) 
		end CodRaggruppato, 
       isnull(GruppiEditoriali.RAGGEDIT,Editori.editore) Gruppo 
from Editori left join GruppiEditoriali on editori.RAGGEDI=GruppiEditoriali.codred 
 WHERE coded in ( select distinct coded from libri  
                    where codisbn in ( 
                           select codisbn from adozioni) 
                   )  "
    If iOrderBy.Trim().Length > 0 Then
      _StrSql = _StrSql & " order By " & iOrderBy
    End If


    Try
      Return Dbbind.PopolaDATI(_StrSql, iErr)
    Catch ex As Exception
      iErr = ex.Message.ToString()
      Return Nothing
    End Try
  End Function

  ''' <summary>
  ''' Rewrites every column of the Editori row found by CODED. CODED is both set and matched through
  ''' the same parameter, so the key itself never changes here.
  ''' </summary>
  Public Function _UpdateRowById(ByVal iClasse As TBL_EDITORI, ByRef iErr As String) As Boolean
    Dim _StrSql As String = " Update Editori " _
                      & "  set  " _
                      & "     CODED          =@CODED " _
                      & "     ,CODAGG          =@CODAGG " _
                      & "     ,SIGLA          =@SIGLA " _
                      & "     ,EDITORE          =@EDITORE " _
                      & "     ,EDITOREAIE          =@EDITOREAIE " _
                      & "     ,INDI          =@INDI " _
                      & "     ,CAP          =@CAP " _
                      & "     ,COMUNE          =@COMUNE " _
                      & "     ,PRO          =@PRO " _
                      & "     ,GESTITO          =@GESTITO " _
                      & "     ,CODEDALT          =@CODEDALT " _
                      & "     ,DISTRIB          =@DISTRIB " _
                      & "     ,RAGGEDI          =@RAGGEDI " _
                      & "     ,TEL          =@TEL " _
                      & "     ,TEL2          =@TEL2 " _
                      & "     ,FAX          =@FAX " _
                      & "     ,INTERNET          =@INTERNET " _
                      & "     ,EMAIL          =@EMAIL" _
                      & " Where CODED = @CODED "

    ' Each write call opens and closes its own connection, so no connection is held between calls.
    Dim cnIST As SqlClient.SqlConnection = New SqlClient.SqlConnection
    Try
      Dim cnString As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
      cnIST.ConnectionString = cnString
      Try
        ' A failed open is reported with a fixed message instead of the exception text, and the
        ' method returns before any command is built.
        If cnIST.State = ConnectionState.Closed Then cnIST.Open()
      Catch
        iErr = "Attenzione !!!" & vbNewLine & " Non risulta esserci connessione con il Server" & vbNewLine & "Impossibile continuare "
        Return False
      End Try

      Dim _Com As SqlClient.SqlCommand = cnIST.CreateCommand

      _Com.CommandText = _StrSql
      _Com.Connection = cnIST
      ' CODED, CODAGG and RAGGEDI are bound untrimmed, and AddWithValue takes the SQL type from
      ' the .NET value passed.
      _Com.Parameters.AddWithValue("@CODED", iClasse.CODED)
      _Com.Parameters.AddWithValue("@CODAGG", iClasse.CODAGG)
      ' Trim is called on every string field, so each must be non-null. A Nothing raises
      ' NullReferenceException, which the outer Catch turns into False.
      _Com.Parameters.AddWithValue("@SIGLA", iClasse.SIGLA.Trim())
      _Com.Parameters.AddWithValue("@EDITORE", iClasse.EDITORE.Trim())
      _Com.Parameters.AddWithValue("@EDITOREAIE", iClasse.EDITOREAIE.Trim())
      _Com.Parameters.AddWithValue("@INDI", iClasse.INDI.Trim())
      _Com.Parameters.AddWithValue("@CAP", iClasse.CAP.Trim())
      _Com.Parameters.AddWithValue("@COMUNE", iClasse.COMUNE.Trim())
      _Com.Parameters.AddWithValue("@PRO", iClasse.PRO.Trim())
      _Com.Parameters.AddWithValue("@GESTITO", iClasse.GESTITO.Trim())
      _Com.Parameters.AddWithValue("@CODEDALT", iClasse.CODEDALT.Trim())
      _Com.Parameters.AddWithValue("@DISTRIB", iClasse.DISTRIB.Trim())
      _Com.Parameters.AddWithValue("@RAGGEDI", iClasse.RAGGEDI)
      _Com.Parameters.AddWithValue("@TEL", iClasse.TEL.Trim())
      _Com.Parameters.AddWithValue("@TEL2", iClasse.TEL2.Trim())
      _Com.Parameters.AddWithValue("@FAX", iClasse.FAX.Trim())
      _Com.Parameters.AddWithValue("@INTERNET", iClasse.INTERNET.Trim())
      _Com.Parameters.AddWithValue("@EMAIL", iClasse.EMAIL.Trim())
      ' The affected-row count is ignored, so True means the statement ran without error, even
      ' when no row had that CODED.
      _Com.ExecuteNonQuery()
      If cnIST.State <> ConnectionState.Closed Then cnIST.Close()
      Return True
    Catch ex As Exception
      ' The connection is closed on this path too, and iErr receives the full exception text
      ' including the stack trace.
      If cnIST.State <> ConnectionState.Closed Then cnIST.Close()
      iErr = ex.ToString
      Return False
    End Try

  End Function
  ''' <summary>
  ''' Adds one Editori row with all eighteen values supplied by the caller. CODED is not generated
  ''' here, and any rejection by the database comes back as False with the exception text.
  ''' </summary>
  Public Function _InsertNewRow(ByVal iClasse As TBL_EDITORI, ByRef iErr As String) As Boolean
    Dim _StrSql As String = " INSERT INTO Editori ( CODED, CODAGG, SIGLA, EDITORE, EDITOREAIE, INDI, CAP, COMUNE, PRO, GESTITO, CODEDALT,   DISTRIB, RAGGEDI, TEL, TEL2, FAX, INTERNET, EMAIL )" _
                      & " VALUES (@CODED, @CODAGG, @SIGLA, @EDITORE, @EDITOREAIE, @INDI, @CAP, @COMUNE, @PRO, @GESTITO, @CODEDALT, @DISTRIB, @RAGGEDI, @TEL, @TEL2, @FAX, @INTERNET, @EMAIL)"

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
      _Com.Parameters.AddWithValue("@CODED", iClasse.CODED)
      _Com.Parameters.AddWithValue("@CODAGG", iClasse.CODAGG)
      _Com.Parameters.AddWithValue("@SIGLA", iClasse.SIGLA.Trim())
      _Com.Parameters.AddWithValue("@EDITORE", iClasse.EDITORE.Trim())
      _Com.Parameters.AddWithValue("@EDITOREAIE", iClasse.EDITOREAIE.Trim())
      _Com.Parameters.AddWithValue("@INDI", iClasse.INDI.Trim())
      _Com.Parameters.AddWithValue("@CAP", iClasse.CAP.Trim())
      _Com.Parameters.AddWithValue("@COMUNE", iClasse.COMUNE.Trim())
      _Com.Parameters.AddWithValue("@PRO", iClasse.PRO.Trim())
      _Com.Parameters.AddWithValue("@GESTITO", iClasse.GESTITO.Trim())
      _Com.Parameters.AddWithValue("@CODEDALT", iClasse.CODEDALT.Trim())
      _Com.Parameters.AddWithValue("@DISTRIB", iClasse.DISTRIB.Trim())
      _Com.Parameters.AddWithValue("@RAGGEDI", iClasse.RAGGEDI)
      _Com.Parameters.AddWithValue("@TEL", iClasse.TEL.Trim())
      _Com.Parameters.AddWithValue("@TEL2", iClasse.TEL2.Trim())
      _Com.Parameters.AddWithValue("@FAX", iClasse.FAX.Trim())
      _Com.Parameters.AddWithValue("@INTERNET", iClasse.INTERNET.Trim())
      _Com.Parameters.AddWithValue("@EMAIL", iClasse.EMAIL.Trim())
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
  ''' Reads only iClasse.CODED. A code that matches no row still returns True.
  ''' </summary>
  Public Function _DeleteRowById(ByVal iClasse As TBL_EDITORI, ByRef iErr As String) As Boolean
    Dim _StrSql As String = " Delete From Editori " _
                      & " Where CODED = @CODED"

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
      _Com.Parameters.AddWithValue("@CODED", iClasse.CODED)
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
