' Mirrors the school-map wrapper for the replacement report. It holds a row of report fields and
' offers read, parametric and per-sub-agent map queries. Each is delegated to a fresh
' TBL_Report_MappaScuola_A_SOSTITUZIONE_A_SOSTITUZIONE query object, so no state is shared between
' calls. The per-sub-agent methods share one argument list and differ only in which query they
' call. The next-year and CL3 calls use a shorter list without the paritarie sub-query and
' SoloClasse1. Error text returns through the ByRef string, and the sub-agent results are
' DataTables typed as Object.
Imports CALRIRIA.DATABASE.Query.DATI

Namespace Mapping.DATI.TBL
	
Public Class TBL_Report_MappaScuola_A_SOSTITUZIONE
    Public CodScuola As String = ""
    Public TipoScuola As String = ""
    Public CodSpr As String = ""
    Public CodSpe As String = ""
    Public Sezione As String = ""
    Public Classe As String = ""
    Public Alunni As Integer = -1
    Public FlagTetto As String = ""
    Public Spesa As Double = -1
    Public AlunniNonVedenti As Integer = -1
    Public AlunniIpovedenti As Integer = -1
    Public AlunniDislessici As Integer = -1
    Public Cod_Tet As String = ""
    ''' <summary>
    ''' CLIID defaults to 0, unlike the -1 used by the other numeric fields. Tipo has no counterpart
    ''' in the school-map row.
    ''' </summary>
    Public CLIID As Integer = 0
    Public Tipo As String = ""

    ''' <summary>
    ''' Filters with iClasse, not with this instance's fields; the other arguments pass through
    ''' unchanged.
    ''' </summary>
    Public Function _GetRecord(iClasse As TBL_Report_MappaScuola_A_SOSTITUZIONE, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_MappaScuola_A_SOSTITUZIONE_A_SOSTITUZIONE
        Return objdati.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)
    End Function

    ''' <summary>
    ''' The four text parts reach the query class exactly as given.
    ''' </summary>
    Public Function _GetParametrico(iCampo As String, iWhere As String, iGroupBy As String, iOrderBy As String, ByRef iErrore As String) As DataTable
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_MappaScuola_A_SOSTITUZIONE_A_SOSTITUZIONE
        Return objdati.GetParametrico(iCampo, iWhere, iGroupBy, iOrderBy, iErrore)
    End Function

    Public Function _GetElencoCodSCuola(ByRef iErr As String) As DataTable
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_MappaScuola_A_SOSTITUZIONE_A_SOSTITUZIONE
        Return objdati.GetElencoCodScuola(iErr)
    End Function

    ''' <summary>
    ''' Clears iErrore before the query so that an earlier message is not carried over. The
    ''' DataTable comes back as Object and callers cast it.
    ''' </summary>
    Public Function _GetMappaScuolaXSubAgenti_inizioCiclo(idSubAgente As Integer, FlagIncludiZonario As Boolean, iTipoScolaString As String, isubQueryParitarie As String, SoloClasse1 As Boolean, GestioneAgenti As Integer, ByRef iErrore As String) As Object
        iErrore = ""
        Dim cls As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_MappaScuola_A_SOSTITUZIONE_A_SOSTITUZIONE
        Dim myDT As DataTable = cls.GetMappaxsubAgente_InizioCiclo(idSubAgente, FlagIncludiZonario, iTipoScolaString, isubQueryParitarie, SoloClasse1, GestioneAgenti, iErrore)
        Return myDT
    End Function

    ''' <summary>
    ''' Same argument list as the start-of-cycle call; only the query, GetMappaxsubAgente_Spezzone,
    ''' differs.
    ''' </summary>
    Public Function _GetMappaxsubAgente_Spezzone(idSubAgente As Integer, iFlagIncludiZonario As Boolean, iTipoScolaString As String, isubQueryParitarie As String, SoloClasse1 As Boolean, GestioneAgenti As Integer, ByRef iErrore As String) As Object
        iErrore = ""
        Dim cls As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_MappaScuola_A_SOSTITUZIONE_A_SOSTITUZIONE
        Dim myDT As DataTable = cls.GetMappaxsubAgente_Spezzone(idSubAgente, iFlagIncludiZonario, iTipoScolaString, isubQueryParitarie, SoloClasse1, GestioneAgenti, iErrore)
        Return myDT
    End Function


    ''' <summary>
    ''' Routes to GetMappaxsubAgente_Cl1 and forwards SoloClasse1 along with the other filters.
    ''' </summary>
    Public Function _GetMappaScuolaXSubAgenti(idSubAgente As Integer, FlagIncludiZonario As Boolean, iTipoScolaString As String, isubQueryParitarie As String, SoloClasse1 As Boolean, GestioneAgenti As Integer, ByRef iErrore As String) As Object
        iErrore = ""
        Dim cls As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_MappaScuola_A_SOSTITUZIONE_A_SOSTITUZIONE
        Dim myDT As DataTable = cls.GetMappaxsubAgente_Cl1(idSubAgente, FlagIncludiZonario, iTipoScolaString, isubQueryParitarie, SoloClasse1, GestioneAgenti, iErrore)
        Return myDT
    End Function

    ''' <summary>
    ''' The editor-description switch is a String here but a Boolean in the CL3 and CL4 brand
    ''' variants.
    ''' </summary>
    Public Function _GetMappaScuolaXSubAgenti_XMarchio(idSubAgente As Integer, FlagIncludiZonario As Boolean, iTipoScolaString As String, isubQueryParitarie As String, SoloClasse1 As Boolean, GestioneAgenti As Integer, IncludDescrizioneEditore As String, ByRef iErrore As String) As Object
        iErrore = ""
        Dim cls As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_MappaScuola_A_SOSTITUZIONE_A_SOSTITUZIONE
        Dim myDT As DataTable = cls.GetMappaxsubAgente_Cl1_XMarchio(idSubAgente, FlagIncludiZonario, iTipoScolaString, isubQueryParitarie, SoloClasse1, GestioneAgenti, IncludDescrizioneEditore, iErrore)
        Return myDT
    End Function

    ''' <summary>
    ''' Differs from the CL4 brand variant only in the query it calls.
    ''' </summary>
    Public Function _GetMappaScuolaXSubAgenti_XMarchio_CL3(idSubAgente As Integer, FlagIncludiZonario As Boolean, iTipoScolaString As String, isubQueryParitarie As String, SoloClasse1 As Boolean, GestioneAgenti As Integer, IncludiDescrizionEditore As Boolean, ByRef iErrore As String) As Object
        iErrore = ""
        Dim cls As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_MappaScuola_A_SOSTITUZIONE_A_SOSTITUZIONE
        Dim myDT As DataTable = cls.GetMappaxsubAgente_Cl3_XMarchio(idSubAgente, FlagIncludiZonario, iTipoScolaString, isubQueryParitarie, SoloClasse1, GestioneAgenti, IncludiDescrizionEditore, iErrore)
        Return myDT
    End Function

    ''' <summary>
    ''' Calls GetMappaxsubAgente_Cl4_XMarchio with the same Boolean editor switch as the CL3
    ''' variant.
    ''' </summary>
    Public Function _GetMappaScuolaXSubAgenti_XMarchio_CL4(idSubAgente As Integer, FlagIncludiZonario As Boolean, iTipoScolaString As String, isubQueryParitarie As String, SoloClasse1 As Boolean, GestioneAgenti As Integer, IncludiDescrizionEditore As Boolean, ByRef iErrore As String) As Object
        iErrore = ""
        Dim cls As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_MappaScuola_A_SOSTITUZIONE_A_SOSTITUZIONE
        Dim myDT As DataTable = cls.GetMappaxsubAgente_Cl4_XMarchio(idSubAgente, FlagIncludiZonario, iTipoScolaString, isubQueryParitarie, SoloClasse1, GestioneAgenti, IncludiDescrizionEditore, iErrore)
        Return myDT
    End Function

    ''' <summary>
    ''' Takes no paritarie sub-query and no SoloClasse1 flag. iErrore isn't cleared before the call.
    ''' </summary>
    Public Function _GetMappaScuolaXSubAgenti_AnnoSuccessivo(idSubAgente As Integer, FlagIncludiZonario As Boolean, iTipoScolaString As String, GestioneAgenti As Integer, ByRef iErrore As String) As Object
        Dim cls As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_MappaScuola_A_SOSTITUZIONE_A_SOSTITUZIONE
        Dim myDT As DataTable = cls.GetMappaxsubAgente_Cl1_AnnoSuccessivo(idSubAgente, FlagIncludiZonario, iTipoScolaString, GestioneAgenti, iErrore)
        Return myDT
    End Function


    ''' <summary>
    ''' Uses the same reduced arguments as the next-year call, and iErrore is likewise passed
    ''' through without being reset.
    ''' </summary>
    Public Function _GetMappaScuolaXSubAgentiCL3(idSubAgente As Integer, FlagIncludiZonario As Boolean, iTipoScolaString As String, GestioneAgenti As Integer, ByRef iErrore As String) As Object
        Dim cls As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_MappaScuola_A_SOSTITUZIONE_A_SOSTITUZIONE
        Dim myDT As DataTable = cls.GetMappaxsubAgente_CL3(idSubAgente, FlagIncludiZonario, iTipoScolaString, GestioneAgenti, iErrore)
        Return myDT
    End Function

End Class
	
End Namespace
