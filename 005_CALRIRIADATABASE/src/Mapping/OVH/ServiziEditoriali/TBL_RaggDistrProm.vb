' Reads one table per year: _GetRecord forwards the year and test flag to the RaggDistrProm query
' class and returns its DataTable unchanged.
Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Query.GALTADEX_OVH

Namespace Mapping.OVH.ServiziEditoriali
Public Class TBL_RaggDistrProm

    Public Sub New()

    End Sub


    Public Function _GetRecord(ByVal iIdAnnoSociale As Integer, ByVal iFlagtest As Boolean, ByRef iErr As String) As DataTable
        Dim ClsQry As New Query.GALTADEX_OVH.RaggDistrProm
        Return ClsQry.GetRaggDistrProm(iIdAnnoSociale, iFlagtest, iErr)
    End Function


End Class
End Namespace
