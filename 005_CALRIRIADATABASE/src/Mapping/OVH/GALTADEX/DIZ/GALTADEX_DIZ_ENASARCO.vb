' Thin mapping layer that forwards each call to a query class and returns that class's result
' unchanged. GetRecord reads the ENASARCO dictionary rows for one year, and the four update
' methods pass an agency id and a year to the agency-update query. No state is kept between calls:
' every method builds a fresh query object, and error text comes back through the ByRef string the
' query receives.
Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.DIZ


Namespace Mapping.OVH.GALTADEX.DIZ
Public Class GALTADEX_DIZ_ENASARCO


    ''' <summary>
    ''' Shared, so callers need no instance. iAnno and iFlagtest reach the query untouched, and the
    ''' DataTable it builds is handed back as is.
    ''' </summary>
    Public Shared Function GetRecord(ByVal iAnno As Integer, ByVal iFlagtest As Boolean, ByRef iErr As String) As DataTable
        Dim ClsQry As New Query.GALTADEX_OVH.GALTADEX.DIZ.GALTADEX_DIZ_ENASARCO
        Return ClsQry.GetRecord(iAnno, iFlagtest, iErr)
    End Function


    ''' <summary>
    ''' These four call GALTADEX_CNF_AGGIORNAAGENZIE, not the ENASARCO dictionary query. Each one
    ''' targets the area named in its suffix for one agency and year, and iFlagScaricato is passed
    ''' on as given.
    ''' </summary>
    Public Function _UpdateByIdAngenzia_Mandati(ByVal idAgenzia As Integer, ByVal iAnnoSociale As Integer, ByVal iFlagtest As Boolean, ByVal iFlagScaricato As Boolean, ByRef iErrore As String) As Boolean
        ' A new query object is created on each call, so nothing on this side carries over from
        ' one update to the next.
        Dim ClsQuery As New Query.GALTADEX_OVH.GALTADEX.CNF.GALTADEX_CNF_AGGIORNAAGENZIE
        Return ClsQuery._UPDATERowByIdAGENZIA_Mandati(idAgenzia, iAnnoSociale, iFlagtest, iFlagScaricato, iErrore)
    End Function

    Public Function _UpdateByIdAngenzia_SediScolastiche(ByVal idAgenzia As Integer, ByVal iAnnoSociale As Integer, ByVal iFlagtest As Boolean, ByVal iFlagScaricato As Boolean, ByRef iErrore As String) As Boolean
        Dim ClsQuery As New Query.GALTADEX_OVH.GALTADEX.CNF.GALTADEX_CNF_AGGIORNAAGENZIE
        Return ClsQuery._UPDATERowByIdAGENZIA_Sediscolastiche(idAgenzia, iAnnoSociale, iFlagtest, iFlagScaricato, iErrore)
    End Function

    Public Function _UpdateByIdAngenzia_Docenti(ByVal idAgenzia As Integer, ByVal iAnnoSociale As Integer, ByVal iFlagtest As Boolean, ByVal iFlagScaricato As Boolean, ByRef iErrore As String) As Boolean
        Dim ClsQuery As New Query.GALTADEX_OVH.GALTADEX.CNF.GALTADEX_CNF_AGGIORNAAGENZIE
        Return ClsQuery._UPDATERowByIdAgenzia_Docenti(idAgenzia, iAnnoSociale, iFlagtest, iFlagScaricato, iErrore)
    End Function

    Public Function _UpdateByIdAngenzia_MaterieMinisteriali(ByVal idAgenzia As Integer, ByVal iAnnoSociale As Integer, ByVal iFlagtest As Boolean, ByVal iFlagScaricato As Boolean, ByRef iErrore As String) As Boolean
        Dim ClsQuery As New Query.GALTADEX_OVH.GALTADEX.CNF.GALTADEX_CNF_AGGIORNAAGENZIE
        Return ClsQuery._UPDATERowByIdAgenzia_MaterieMinisteriali(idAgenzia, iAnnoSociale, iFlagtest, iFlagScaricato, iErrore)
    End Function

End Class
End Namespace
