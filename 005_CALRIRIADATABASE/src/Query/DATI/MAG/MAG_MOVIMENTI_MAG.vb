Imports CALRIRIA.DATABASE.Mapping.DATI.MAG
Imports CALRIRIA.DATABASE.Query.Application.Dbbind
Imports CALRIRIA.DATABASE.PublicVariabili.Connessione
Imports System.Data.SqlClient

Namespace Query.DATI.MAG
Public Class MAG_MOVIMENTI_MAG

    ''' <summary>
    ''' The parameter type is fully qualified because, inside this class, the bare name
    ''' MAG_MOVIMENTI_MAG would refer to the class itself.
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As Global.CALRIRIA.DATABASE.Mapping.DATI.MAG.MAG_MOVIMENTI_MAG,
                              ByVal iOrderBy As String,
                              ByRef iErr As String) As DataTable

        Dim _Sql As String = "SELECT [id],[idTestata],[NumRiga],[TabellaSoggetto],[DecodificaTabella],[CodiceSoggetto], " & vbCrLf _
      & "       [DenominazioneSoggetto],[Fk_Magazzino],[Magazzino],[Tipo_Movimimento],[Fk_TipoDocumento], " & vbCrLf _
      & "       [TipoDocumento],[CbMovimento],CodiceCategoria,[codiceArticolo],[Articolo] ,[Qta],[PrezzoUnitario], " & vbCrLf _
      & "       [PrezzoTot],[DataDocumento],[NumeroDocumento],[Causale],[Fk_Vettore],[Vettore], " & vbCrLf _
      & "       [DataIns],[DataMod],[Idutente],[utente],[IdutenteMod],[UtenteMod] " & vbCrLf _
      & "  FROM [MAG_MOVIMENTI_MAG] " & vbCrLf _
      & " WHERE 1=1"
        ' Only id can filter, and only when it is above 0; otherwise every movement row is
        ' returned.
        _Sql &= IIf(iClasse.id > 0, " AND id = " & iClasse.id, "")
        ' A string of spaces passes the IsNullOrEmpty test and is appended after ORDER BY as is.
        If Not String.IsNullOrEmpty(iOrderBy) Then _Sql &= " ORDER BY " & iOrderBy
        Try
            Return PopolaDATI(_Sql, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function
    Public Function GetMaxIdTestata(ByRef iErr As String) As Integer

        ' isnull turns the MAX of an empty table into 0. So 0 means there are no rows, while -1
        ' below means the query failed.
        Dim _Sql As String = "SELECT isnull( max (idtestata),0)" & vbCrLf _
      & "  FROM [MAG_MOVIMENTI_MAG] " & vbCrLf _
      & " WHERE 1=1"
        Try
            Dim _t As DataTable = PopolaDATI(_Sql, iErr)
            ' The value goes through ToString before Convert.ToInt32. If PopolaDATI returns
            ' Nothing, Rows throws and the method also returns -1.
            Return Convert.ToInt32(_t.Rows(0).Item(0).ToString())
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return -1
        End Try
    End Function
End Class
End Namespace
