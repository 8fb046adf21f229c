' Returns the module table for an agency and social year straight from the query layer, passing
' all arguments through.
Imports CALRIRIA.DATABASE.Query.GALTADEX_OVH
Namespace Mapping.OVH.GALTADEX.CNF
Public Class ModuliAgenzia
    Public Function _GetModuli(IdAgenziaAlnerel As Integer, iIdAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.ModuliAgenzia
        Return Obj.GetModuliAgenzia(IdAgenziaAlnerel, iIdAnnoSociale, iFlagTest, iErr)
    End Function

End Class
End Namespace
