' Offers the RaggDistrProm statistics query and four per-agency count checks. All of them are
' served by the same query-layer class that backs the agency-update mapping. Each method creates
' its own query object and forwards its arguments unchanged, and the checks turn a count above
' zero into True.
Imports CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.CNF
Imports CALRIRIA.DATABASE.Query.STANDARD
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Mapping.STANDARD.SYS


Namespace Mapping.OVH.GALTADEX.CNF
Public Class GALTADEX_CNF_STASTISTICHE_ADOZIONALI

    ''' <summary>
    ''' Shared, so it can be called without an instance, unlike the checks below. The DataTable
    ''' comes back exactly as the query returns it. iStrFilter and iTipScu are passed through
    ''' untouched, so their format is whatever the query expects.
    ''' </summary>
    Public Shared Function _GetStatisticheRaggDistrProm(iCodSede As String, iAnno As Integer, iStrFilter As String, iTipScu As String, ByRef iErr As String) As DataTable
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.CNF.GALTADEX_CNF_AGGIORNAAGENZIE
        Return Obj.GetStatisticheRaggDistrProm(iCodSede, iAnno, iStrFilter, iTipScu, iErr)
    End Function
    ''' <summary>
    ''' A count of 1 or more gives True, and 0 or less gives False whatever iErr then holds, so
    ''' callers should check the error string as well.
    ''' </summary>
    Public Function _GetRecordCountDocentiByidAgenzia(ByVal IdAgenziaAlnerel As Integer, ByVal iAnno As Integer, iFlagtest As Boolean, ByRef iErr As String) As Boolean
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.CNF.GALTADEX_CNF_AGGIORNAAGENZIE
        Dim N As Integer
        N = Obj.GetDocentiDaAggiornare(IdAgenziaAlnerel, iAnno, iFlagtest, iErr)
        If N > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same rule for ministerial subjects, grids and mandates, each through its own query count.
    ''' </summary>
    Public Function _GetRecordCountTabelleMiniesterialiByidAgenzia(ByVal IdAgenziaAlnerel As Integer, ByVal iAnno As Integer, iFlagtest As Boolean, ByRef iErr As String) As Boolean
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.CNF.GALTADEX_CNF_AGGIORNAAGENZIE
        Dim N As Integer
        N = Obj.GetMaterieMinisterialiDaAggiornare(IdAgenziaAlnerel, iAnno, iFlagtest, iErr)
        If N > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function _GetRecordCountTabelleGriglieTemplateByidAgenzia(ByVal IdAgenziaAlnerel As Integer, ByVal iAnno As Integer, iFlagtest As Boolean, ByRef iErr As String) As Boolean
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.CNF.GALTADEX_CNF_AGGIORNAAGENZIE
        Dim N As Integer
        N = Obj.GetGriglieDaAggiornare(IdAgenziaAlnerel, iAnno, iFlagtest, iErr)
        If N > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function _GetRecordCountTabelleMandatiByidAgenzia(ByVal IdAgenziaAlnerel As Integer, ByVal iAnno As Integer, iFlagtest As Boolean, ByRef iErr As String) As Boolean
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.CNF.GALTADEX_CNF_AGGIORNAAGENZIE
        Dim N As Integer
        N = Obj.GetMandatiDaAggiornare(IdAgenziaAlnerel, iAnno, iFlagtest, iErr)
        If N > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
End Namespace
