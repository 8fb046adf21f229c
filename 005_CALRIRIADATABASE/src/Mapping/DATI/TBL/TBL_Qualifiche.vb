' Holds a qualification id and description, and reads matching rows through a new Qualifiche query
' object.
Namespace Mapping.DATI.TBL
	
Public Class TBL_Qualifiche
    Public IdQualifica As Integer = -1
    Public DescQualifica As String = ""
    Public Function _GetRecord(iClasse As TBL_Qualifiche, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.Qualifiche
        Return objdati.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)
    End Function
End Class
	
End Namespace
