' Holds subject fields and forwards lookups to a new Materie query object: either a filtered,
' ordered read or the priority read.
Namespace Mapping.DATI.TBL

Public Class TBL_Materie
    Public ANN As String = ""
    Public COD As Double = -1
    Public CODAGG As Double = -1
    Public SIGLA As String = ""
    Public PRIORITA As String = ""
    Public CODMATERIA As String = ""
    Public DESCRI As String = ""
    Public Function _GetRecord(iClasse As TBL_Materie, iOrderBy As String, ByRef iErr As String) As DataTable
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.Materie
        Return objdati.GetRecord(iClasse, iOrderBy, iErr)
    End Function

    ''' <summary>
    ''' Takes no ordering argument and calls GetRecordConPriorita instead of GetRecord.
    ''' </summary>
    Public Function _GetRecordPriorita(iClasse As TBL_Materie, ByRef iErr As String) As DataTable
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.Materie
        Return objdati.GetRecordConPriorita(iClasse, iErr)
    End Function
End Class

End Namespace
