' Holds one school-map row as public fields and wraps the MappaScuola query class for reads of
' that map. Each method builds a new query object, forwards its arguments unchanged and returns
' the result, so no state is shared between calls. Error text always comes back through the ByRef
' error string. The per-sub-agent methods share one argument list and differ only in which query
' they call. Of those, the next-year, CL3 and CL4 calls take a shorter list without the paritarie
' sub-query and SoloClasse1. Those methods return the DataTable typed as Object.
Imports MSSQL.MSSQLServer
Imports CALRIRIA.DATABASE.Query.DATI.TBL
Namespace Mapping.DATI.TBL

Public Class TBL_MappaScuola
    ''' <summary>
    ''' Numeric fields start at -1 and text fields at an empty string. Date-like values such as
    ''' DataDelibera and DataProt are held as text, not as Date.
    ''' </summary>
    Public IdMappaScuola As Integer = -1
    Public CodScuola As String = ""
    Public TipoScuola As String = ""
    Public CodSpr As String = ""
    Public CodSpe As String = ""
    Public Sezione As String = ""
    Public Classe As String = ""
    Public Alunni As Integer = -1
    Public Suffisso As String = ""
    Public Licei As String = ""
    Public Classico As String = ""
    Public TipoInserimento As String = ""
    Public NumDelibera As String = ""
    Public DataDelibera As String = ""
    Public CausaleSforamento As String = ""
    Public TestoMotivo As String = ""
    Public FlagTetto As String = ""
    Public TettoSpesa As Double = -1
    Public Spesa As Double = -1
    Public AlunniNonVedenti As Integer = -1
    Public AlunniIpovedenti As Integer = -1
    Public AlunniDislessici As Integer = -1
    Public Cod_Tet As String = ""
    Public NProt As String = ""
    Public DataProt As String = ""
    ''' <summary>
    ''' The parameterless constructor leaves every field at its declared default.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Filters with the iClasse argument, not with this instance's own fields, so any instance can
    ''' run the read for any filter object. iFlagLike, iOrderBy and iErr pass through unchanged.
    ''' </summary>
    Public Function _GetRecord(iClasse As TBL_MappaScuola, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.MappaScuola
        Return objdati.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)
    End Function
    ''' <summary>
    ''' Takes no filter object; only the ordering text and the error reference are forwarded.
    ''' </summary>
    Public Function _GetListDateProtocollo(iOrderBy As String, ByRef iErr As String) As DataTable
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.MappaScuola
        Return objdati.GetListDateProtocollo(iOrderBy, iErr)
    End Function
    ''' <summary>
    ''' The field, where, group-by and order-by texts reach the query class exactly as the caller
    ''' gives them.
    ''' </summary>
    Public Function _GetParametrico(iCampo As String, iWhere As String, iGroupBy As String, iOrderBy As String, ByRef iErrore As String) As DataTable
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.MappaScuola
        Return objdati.GetParametrico(iCampo, iWhere, iGroupBy, iOrderBy, iErrore)
    End Function

    ''' <summary>
    ''' Forwards the school code to GetElencoIdProvETipoScuola, so the wrapper name and the query
    ''' method name differ.
    ''' </summary>
    Public Function _GetProvinciaeTipoScuolaByCodice(iCodiceMeccanogriafico As String, ByRef iErr As String) As DataTable
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.MappaScuola
        Return objdati.GetElencoIdProvETipoScuola(iCodiceMeccanogriafico, iErr)
    End Function

    ''' <summary>
    ''' Needs only the error reference.
    ''' </summary>
    Public Function _GetElencoCodSCuola(ByRef iErr As String) As DataTable
        Dim objdati As New CALRIRIA.DATABASE.Query.DATI.TBL.MappaScuola
        Return objdati.GetElencoCodScuola(iErr)
    End Function

    ''' <summary>
    ''' Clears iErrore first so that a message left from an earlier call can't be read as a new
    ''' failure. The DataTable is returned as Object, so callers must cast it back.
    ''' </summary>
    Public Function _GetMappaScuolaXSubAgenti_inizioCiclo(idSubAgente As Integer, FlagIncludiZonario As Boolean, iTipoScolaString As String, isubQueryParitarie As String, SoloClasse1 As Boolean, GestioneAgenti As Integer, ByRef iErrore As String) As Object
        iErrore = ""
        Dim cls As New CALRIRIA.DATABASE.Query.DATI.TBL.MappaScuola
        Dim myDT As DataTable = cls.GetMappaxsubAgente_InizioCiclo(idSubAgente, FlagIncludiZonario, iTipoScolaString, isubQueryParitarie, SoloClasse1, GestioneAgenti, iErrore)
        Return myDT
    End Function

    ''' <summary>
    ''' Same arguments as the start-of-cycle call, but runs GetMappaxsubAgente_Spezzone. Here the
    ''' zonario flag is named iFlagIncludiZonario.
    ''' </summary>
    Public Function _GetMappaxsubAgente_Spezzone(idSubAgente As Integer, iFlagIncludiZonario As Boolean, iTipoScolaString As String, isubQueryParitarie As String, SoloClasse1 As Boolean, GestioneAgenti As Integer, ByRef iErrore As String) As Object
        iErrore = ""
        Dim cls As New CALRIRIA.DATABASE.Query.DATI.TBL.MappaScuola
        Dim myDT As DataTable = cls.GetMappaxsubAgente_Spezzone(idSubAgente, iFlagIncludiZonario, iTipoScolaString, isubQueryParitarie, SoloClasse1, GestioneAgenti, iErrore)
        Return myDT
    End Function

    ''' <summary>
    ''' Although its name has no class suffix, this routes to GetMappaxsubAgente_Cl1 and also
    ''' forwards SoloClasse1.
    ''' </summary>
    Public Function _GetMappaScuolaXSubAgenti(idSubAgente As Integer, FlagIncludiZonario As Boolean, iTipoScolaString As String, isubQueryParitarie As String, SoloClasse1 As Boolean, GestioneAgenti As Integer, ByRef iErrore As String) As Object
        iErrore = ""
        Dim cls As New CALRIRIA.DATABASE.Query.DATI.TBL.MappaScuola
        Dim myDT As DataTable = cls.GetMappaxsubAgente_Cl1(idSubAgente, FlagIncludiZonario, iTipoScolaString, isubQueryParitarie, SoloClasse1, GestioneAgenti, iErrore)
        Return myDT
    End Function

    ''' <summary>
    ''' IncludDescrizioneEditore is a String here, while the CL3 and CL4 brand variants take a
    ''' Boolean in the same position. Callers therefore pass different types depending on the
    ''' variant.
    ''' </summary>
    Public Function _GetMappaScuolaXSubAgenti_XMarchio(idSubAgente As Integer, FlagIncludiZonario As Boolean, iTipoScolaString As String, isubQueryParitarie As String, SoloClasse1 As Boolean, GestioneAgenti As Integer, IncludDescrizioneEditore As String, ByRef iErrore As String) As Object
        iErrore = ""
        Dim cls As New CALRIRIA.DATABASE.Query.DATI.TBL.MappaScuola
        Dim myDT As DataTable = cls.GetMappaxsubAgente_Cl1_XMarchio(idSubAgente, FlagIncludiZonario, iTipoScolaString, isubQueryParitarie, SoloClasse1, GestioneAgenti, IncludDescrizioneEditore, iErrore)
        Return myDT
    End Function

    ''' <summary>
    ''' Same arguments as the CL4 brand variant; only the query called,
    ''' GetMappaxsubAgente_Cl3_XMarchio, differs.
    ''' </summary>
    Public Function _GetMappaScuolaXSubAgenti_XMarchio_CL3(idSubAgente As Integer, FlagIncludiZonario As Boolean, iTipoScolaString As String, isubQueryParitarie As String, SoloClasse1 As Boolean, GestioneAgenti As Integer, IncludiDescrizionEditore As Boolean, ByRef iErrore As String) As Object
        iErrore = ""
        Dim cls As New CALRIRIA.DATABASE.Query.DATI.TBL.MappaScuola
        Dim myDT As DataTable = cls.GetMappaxsubAgente_Cl3_XMarchio(idSubAgente, FlagIncludiZonario, iTipoScolaString, isubQueryParitarie, SoloClasse1, GestioneAgenti, IncludiDescrizionEditore, iErrore)
        Return myDT
    End Function

    Public Function _GetMappaScuolaXSubAgenti_XMarchio_CL4(idSubAgente As Integer, FlagIncludiZonario As Boolean, iTipoScolaString As String, isubQueryParitarie As String, SoloClasse1 As Boolean, GestioneAgenti As Integer, IncludiDescrizionEditore As Boolean, ByRef iErrore As String) As Object
        iErrore = ""
        Dim cls As New CALRIRIA.DATABASE.Query.DATI.TBL.MappaScuola
        Dim myDT As DataTable = cls.GetMappaxsubAgente_Cl4_XMarchio(idSubAgente, FlagIncludiZonario, iTipoScolaString, isubQueryParitarie, SoloClasse1, GestioneAgenti, IncludiDescrizionEditore, iErrore)
        Return myDT
    End Function

    ''' <summary>
    ''' Takes no paritarie sub-query and no SoloClasse1 flag. Unlike the calls above, it does not
    ''' clear iErrore before running the query.
    ''' </summary>
    Public Function _GetMappaScuolaXSubAgenti_AnnoSuccessivo(idSubAgente As Integer, FlagIncludiZonario As Boolean, iTipoScolaString As String, GestioneAgenti As Integer, ByRef iErrore As String) As Object
        Dim cls As New CALRIRIA.DATABASE.Query.DATI.TBL.MappaScuola
        Dim myDT As DataTable = cls.GetMappaxsubAgente_Cl1_AnnoSuccessivo(idSubAgente, FlagIncludiZonario, iTipoScolaString, GestioneAgenti, iErrore)
        Return myDT
    End Function


    ''' <summary>
    ''' Uses the same reduced argument list as the next-year call and routes to
    ''' GetMappaxsubAgente_CL3. iErrore is not reset here either.
    ''' </summary>
    Public Function _GetMappaScuolaXSubAgentiCL3(idSubAgente As Integer, FlagIncludiZonario As Boolean, iTipoScolaString As String, GestioneAgenti As Integer, ByRef iErrore As String) As Object
        Dim cls As New CALRIRIA.DATABASE.Query.DATI.TBL.MappaScuola
        Dim myDT As DataTable = cls.GetMappaxsubAgente_CL3(idSubAgente, FlagIncludiZonario, iTipoScolaString, GestioneAgenti, iErrore)
        Return myDT
    End Function
    ''' <summary>
    ''' Mirrors the CL3 call but runs GetMappaxsubAgente_CL4.
    ''' </summary>
    Public Function _GetMappaScuolaXSubAgentiCL4(idSubAgente As Integer, FlagIncludiZonario As Boolean, iTipoScolaString As String, GestioneAgenti As Integer, ByRef iErrore As String) As Object
        Dim cls As New CALRIRIA.DATABASE.Query.DATI.TBL.MappaScuola
        Dim myDT As DataTable = cls.GetMappaxsubAgente_CL4(idSubAgente, FlagIncludiZonario, iTipoScolaString, GestioneAgenti, iErrore)
        Return myDT
    End Function

    ''' <summary>
    ''' Joins the CL3 query with the next-year case. As in the other reduced-argument calls, iErrore
    ''' is passed through without being cleared.
    ''' </summary>
    Public Function _GetMappaScuolaXSubAgentiCL3_annoSuccessivo(idSubAgente As Integer, FlagIncludiZonario As Boolean, iTipoScolaString As String, GestioneAgenti As Integer, ByRef iErrore As String) As Object
        Dim cls As New CALRIRIA.DATABASE.Query.DATI.TBL.MappaScuola
        Dim myDT As DataTable = cls.GetMappaxsubAgente_CL3_annoSuccessivo(idSubAgente, FlagIncludiZonario, iTipoScolaString, GestioneAgenti, iErrore)
        Return myDT
    End Function
End Class

End Namespace
