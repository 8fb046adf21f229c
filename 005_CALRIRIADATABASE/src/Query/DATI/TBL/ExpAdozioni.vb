' Returns every ExpAdozioni row with its six export columns through Dbbind.PopolaDATI, with no
' filter or ordering; an exception sets iErr to its message and returns Nothing.
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATABASE.Query.Application
Namespace Query.DATI.TBL
Public Class ExpAdozioni
#Region "Metodi Tabella"
  Public Function GetRecord(ByVal iClasse As TBL_EXP_ADOZIONI, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
    Dim _StrSql As String = "SELECT  TipoClient, IdClient, CodScuola, DataEsportazione, Esportato, NumExp   FROM ExpAdozioni  WHERE 1=1"


    Try
      Return Dbbind.PopolaDATI(_StrSql, iErr)
    Catch ex As Exception
      iErr = ex.Message.ToString()
      Return Nothing
    End Try
  End Function
#End Region
End Class
End Namespace
