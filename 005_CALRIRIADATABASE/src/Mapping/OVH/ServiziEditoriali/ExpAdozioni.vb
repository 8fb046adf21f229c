' Forwards two calls to the ExpAdozioni query class. _GetEsportare returns the rows for one client
' and year, and _UpdateidIn runs the query's update for one agency and year. Nothing is kept
' between calls.
Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Query.GALTADEX_OVH


Namespace Mapping.OVH.ServiziEditoriali
Public Class ExpAdozioni


    Public Sub New()

    End Sub

    Public Function _GetEsportare(ByVal idCliente As Integer, ByVal iIdAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim ClsQuery As New Query.GALTADEX_OVH.ExpAdozioni

        Return ClsQuery.GetAdozioniDaImportare(idCliente, iIdAnnoSociale, iFlagTest, iErr)

    End Function
    Public Function _UpdateidIn(ByVal idAgenzia As Integer, ByVal iAnnoSociale As Integer, ByVal iFlagtest As Boolean, ByRef iErrore As String) As Boolean
        Dim ClsQuery As New Query.GALTADEX_OVH.ExpAdozioni
        Return ClsQuery._UPDATERowById_IN(idAgenzia, iAnnoSociale, iFlagtest, iErrore)
    End Function

End Class

End Namespace
