' Exposes per-agency checks and updates for one social year by handing each call to the
' query-layer class of the same name. Each method builds a fresh query object and passes its
' arguments through unchanged. It then either turns a returned count into a Boolean or returns the
' query's Boolean as is. No state is kept between calls, so the checks and updates can run in any
' order. Errors come back through the ByRef string argument.
Imports CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.CNF
Imports CALRIRIA.DATABASE.Query.STANDARD
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Mapping.STANDARD.SYS


Namespace Mapping.OVH.GALTADEX.CNF
''' <summary>
''' Every use writes the full namespace path because the imported query namespace holds a class with
''' this same name, and inside this class the short name resolves to the mapping class itself.
''' </summary>
Public Class GALTADEX_CNF_AGGIORNAAGENZIE

    ''' <summary>
    ''' Returns True when the query counts at least one school site to update for the agency and
    ''' year. N = 3 gives True, while N = 0 or any negative value gives False. False alone therefore
    ''' does not tell whether iErr was filled, so read both.
    ''' </summary>
    Public Function _GetRecordCountSediScolasticheByidAgenzia(ByVal IdAgenziaAlnerel As Integer, ByVal iAnno As Integer, iFlagtest As Boolean, ByRef iErr As String) As Boolean
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.CNF.GALTADEX_CNF_AGGIORNAAGENZIE
        Dim N As Integer
        ' iErr is ByRef all the way down, so any message the query writes reaches the caller.
        N = Obj.GetSediScolasticheDaAggiornare(IdAgenziaAlnerel, iAnno, iFlagtest, iErr)
        If N > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same rule, for teachers. These four checks repeat the ones in
    ''' GALTADEX_CNF_STASTISTICHE_ADOZIONALI and make the same query calls.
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
    ''' Same count-to-Boolean rule, applied to ministerial subjects.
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
    ''' <summary>
    ''' Same rule for grids. This class has a count check for grids but no matching update method.
    ''' </summary>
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
    ''' <summary>
    ''' Same rule for mandates.
    ''' </summary>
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
    ''' <summary>
    ''' The update methods return the query's Boolean directly and run no count check of their own.
    ''' Both flags and the error string are passed through unchanged.
    ''' </summary>
    Public Function _UpdateByIdAngenzia_Mandati(ByVal idAgenzia As Integer, ByVal iAnnoSociale As Integer, ByVal iFlagtest As Boolean, ByVal iFlagScaricato As Boolean, ByRef iErrore As String) As Boolean
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.CNF.GALTADEX_CNF_AGGIORNAAGENZIE
        Return Obj._UPDATERowByIdAGENZIA_Mandati(idAgenzia, iAnnoSociale, iFlagtest, iFlagScaricato, iErrore)
    End Function

    Public Function _UpdateByIdAngenzia_SediScolastiche(ByVal idAgenzia As Integer, ByVal iAnnoSociale As Integer, ByVal iFlagtest As Boolean, ByVal iFlagScaricato As Boolean, ByRef iErrore As String) As Boolean
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.CNF.GALTADEX_CNF_AGGIORNAAGENZIE
        Return Obj._UPDATERowByIdAGENZIA_Sediscolastiche(idAgenzia, iAnnoSociale, iFlagtest, iFlagScaricato, iErrore)
    End Function

    Public Function _UpdateByIdAngenzia_Docenti(ByVal idAgenzia As Integer, ByVal iAnnoSociale As Integer, ByVal iFlagtest As Boolean, ByVal iFlagScaricato As Boolean, ByRef iErrore As String) As Boolean
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.CNF.GALTADEX_CNF_AGGIORNAAGENZIE
        Return Obj._UPDATERowByIdAgenzia_Docenti(idAgenzia, iAnnoSociale, iFlagtest, iFlagScaricato, iErrore)
    End Function

    Public Function _UpdateByIdAngenzia_MaterieMinisteriali(ByVal idAgenzia As Integer, ByVal iAnnoSociale As Integer, ByVal iFlagtest As Boolean, ByVal iFlagScaricato As Boolean, ByRef iErrore As String) As Boolean
        Dim Obj As New CALRIRIA.DATABASE.Query.GALTADEX_OVH.GALTADEX.CNF.GALTADEX_CNF_AGGIORNAAGENZIE
        Return Obj._UPDATERowByIdAgenzia_MaterieMinisteriali(idAgenzia, iAnnoSociale, iFlagtest, iFlagScaricato, iErrore)
    End Function

End Class
End Namespace
