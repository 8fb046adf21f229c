' Maps the publisher list: _GetEditori creates a query object on each call and returns its table
' for the given year and test flag.
Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Query.GALTADEX_OVH


Namespace Mapping.OVH.ServiziEditoriali
Public Class Editori


    Public Sub New()

    End Sub

    Public Function _GetEditori(ByVal iIdAnnoSociale As Integer, ByVal iFlagtest As Boolean, ByRef iErr As String) As DataTable
        Dim ClsQuery As New Query.GALTADEX_OVH.Editori

        Return ClsQuery.GetEditori(iIdAnnoSociale, iFlagtest, iErr)

    End Function



End Class
End Namespace
