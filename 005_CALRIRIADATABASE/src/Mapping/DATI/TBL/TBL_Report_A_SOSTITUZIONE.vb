' Row type with the same fields as the adoption class, backed by a query class of the same name in
' the query layer. Every method creates a new query object and forwards its arguments, so nothing
' carries over between calls except the public iErrore field, which the statistics query sets.
' _GetSchema produces an empty DataTable shaped like the fields. Both bulk inserts target the
' table name TBL_Report_A_SOSTITUZIONE, which matches the name that schema table carries. Rows can
' be removed by id list or by truncate, and updated by instance.
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL
Public Class TBL_Report_A_SOSTITUZIONE

    ''' <summary>
    ''' Written only by the constructor and by _GetElencoLibriAdozioniStatistche; the other methods
    ''' report through their own error parameters.
    ''' </summary>
    Public iErrore As String
    Public IdAdozioni As Integer
    Public CodTipoScuola As Integer
    Public CodScuola As String
    Public Classe As String
    Public Sezione As String
    Public CodSperimentazione As String
    Public CodSpecializzazione As String
    Public Combinazione As String
    Public CodISBN As String
    Public CodMateria As Integer
    Public CodEditore As Integer
    Public NuovaAdozione As String
    Public Consigliato As String
    Public DaAcquistare As String
    Public Disciplina As String
    Public CodProdotto As Integer
    Public AnnoAdo As Integer
    Public Tipologia As String
    Public CodTet As String
    Public PossessoAgenti As String

    ''' <summary>
    ''' Integer fields start at -1 and strings at empty string, the same defaults as the adoption
    ''' class.
    ''' </summary>
    Public Sub New()
        iErrore = ""
        IdAdozioni = -1
        iErrore = ""
        IdAdozioni = -1
        CodTipoScuola = -1
        CodScuola = ""
        Classe = ""
        Sezione = ""
        CodSperimentazione = ""
        CodSpecializzazione = ""
        Combinazione = ""
        CodISBN = ""
        CodMateria = -1
        CodEditore = -1
        NuovaAdozione = ""
        Consigliato = ""
        DaAcquistare = ""
        Disciplina = ""
        CodProdotto = -1
        AnnoAdo = -1
        Tipologia = ""
        CodTet = ""
        PossessoAgenti = ""
    End Sub


    ''' <summary>
    ''' The caller's instance is handed to the query object as the filter, together with iFlagLike.
    ''' </summary>
    Public Function _GetRecord(ByVal iClasse As TBL_Report_A_SOSTITUZIONE, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
        Dim dtr As DataTable
        Dim Ado As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_A_SOSTITUZIONE
        dtr = Ado.GetRecord(iClasse, iFlagLike, iErr)
        Return dtr
    End Function

    Public Function _GetParametrico(ByVal iCampo As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByRef iErrore As String) As DataTable
        Dim dtr As DataTable
        Dim ADozioni As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_A_SOSTITUZIONE
        dtr = ADozioni.GetParametrico(iCampo, iWhere, iGroupBy, iOrderBy, iErrore)
        Return dtr
    End Function

    ''' <summary>
    ''' No error argument: the query object's iErrore is copied into Me.iErrore after the call, so a
    ''' caller reads that field on this instance to see whether the call failed.
    ''' </summary>
    Public Function _GetElencoLibriAdozioniStatistche(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Report_A_SOSTITUZIONE, ByVal iSubQuery As String, ByVal iOrderBy As String) As DataTable
        Dim Adozione As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_A_SOSTITUZIONE
        Dim dtr As DataTable
        dtr = Adozione.GetElencoLibriTBL_Report_A_SOSTITUZIONEStatistiche(iClasse, iSubQuery, iOrderBy)
        Me.iErrore = Adozione.iErrore
        Return dtr
    End Function

    ''' <summary>
    ''' Forwards to the Stampe query of the same-named query class, passing iDatiAziendali and
    ''' iSubQuery unchanged.
    ''' </summary>
    Public Function _GetElencoLibriAdozioniStampe(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Report_A_SOSTITUZIONE, ByVal iDatiAziendali As CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria, ByVal iSubQuery As String, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim Adozione As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_A_SOSTITUZIONE
        Dim dtr As DataTable
        dtr = Adozione.GetElencoLibriTBL_Report_A_SOSTITUZIONEStampe(iClasse, iDatiAziendali, iSubQuery, iOrderBy, iErr)
        Return dtr
    End Function

    ''' <summary>
    ''' As _GetElencoLibriAdozioniStampe, with iExtraFiltri (a bare condition, no leading AND)
    ''' joined to iSubQuery with " And ".
    ''' </summary>
    Public Function _GetElencoLibriAdozioniStampeExtraFiltri(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Report_A_SOSTITUZIONE, ByVal iExtraFiltri As String, ByVal iDatiAziendali As CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria, ByVal iSubQuery As String, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim Adozione As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_A_SOSTITUZIONE
        Dim dtr As DataTable
        ' With iSubQuery "CodMateria = 3" and iExtraFiltri "Classe = '1'", the query receives
        ' "CodMateria = 3 And Classe = '1'". Nothing or an empty string leaves iSubQuery as
        ' passed, and the caller's variable never changes because the parameter is ByVal.
        If Not String.IsNullOrEmpty(iExtraFiltri) Then iSubQuery &= " And " & iExtraFiltri
        dtr = Adozione.GetElencoLibriTBL_Report_A_SOSTITUZIONEStampe(iClasse, iDatiAziendali, iSubQuery, iOrderBy, iErr)
        Return dtr
    End Function


    ''' <summary>
    ''' Unlike the adoption class, iErr is not cleared first, so any text already in it stays there
    ''' unless the query layer overwrites it.
    ''' </summary>
    Public Function _GetElencoLibriAdozioniByCodScuola(ByVal iCodScuola As String, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim Adozione As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_A_SOSTITUZIONE
        Dim dtr As DataTable
        dtr = Adozione.GetElencoLibriTBL_Report_A_SOSTITUZIONEByCodScuola(iCodScuola, iFlagLike, iOrderBy, iErr)
        Return dtr
    End Function

    ''' <summary>
    ''' Province, extra filters and ordering go to GetElencoDisciplinePerProv unchanged.
    ''' </summary>
    Public Function _GetDisciplineAdottate_X_Prov(ByVal iProv As String, ByVal iFiltriAggiuntivi As String, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim Adozioni As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_A_SOSTITUZIONE
        Dim dtr As DataTable
        dtr = Adozioni.GetElencoDisciplinePerProv(iProv, iFiltriAggiuntivi, iOrderBy, iErr)
        Return dtr
    End Function

    ''' <summary>
    ''' Column names and types match the adoption schema, with CodTipoScuola as String. On exception
    ''' it returns False without touching iErrore, and DtSchema may be left partly built.
    ''' </summary>
    Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean

        Try
            DtSchema = New DataTable("TBL_Report_A_SOSTITUZIONE")

            DtSchema.Columns.Add("IdAdozioni", Type.GetType("System.Int32"))
            DtSchema.Columns.Add("CodTipoScuola", Type.GetType("System.String"))
            DtSchema.Columns.Add("CodScuola", Type.GetType("System.String"))
            DtSchema.Columns.Add("Classe", Type.GetType("System.String"))
            DtSchema.Columns.Add("Sezione", Type.GetType("System.String"))
            DtSchema.Columns.Add("CodSperimentazione", Type.GetType("System.String"))
            DtSchema.Columns.Add("CodSpecializzazione", Type.GetType("System.String"))
            DtSchema.Columns.Add("Combinazione", Type.GetType("System.String"))
            DtSchema.Columns.Add("CodISBN", Type.GetType("System.String"))
            DtSchema.Columns.Add("CodMateria", Type.GetType("System.Int32"))
            DtSchema.Columns.Add("CodEditore", Type.GetType("System.Int32"))
            DtSchema.Columns.Add("NuovaAdozione", Type.GetType("System.String"))
            DtSchema.Columns.Add("Consigliato", Type.GetType("System.String"))
            DtSchema.Columns.Add("DaAcquistare", Type.GetType("System.String"))
            DtSchema.Columns.Add("Disciplina", Type.GetType("System.String"))
            DtSchema.Columns.Add("CodProdotto", Type.GetType("System.Int32"))
            DtSchema.Columns.Add("AnnoAdo", Type.GetType("System.Int32"))
            DtSchema.Columns.Add("Tipologia", Type.GetType("System.String"))
            DtSchema.Columns.Add("CodTet", Type.GetType("System.String"))
            DtSchema.Columns.Add("PossessoAgenti", Type.GetType("System.String"))

        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' The full instance goes to _InsertNewRow, so every field, including IdAdozioni, is available
    ''' to the query layer.
    ''' </summary>
    Public Function _inserisci(ByVal iclasse As TBL_Report_A_SOSTITUZIONE, ByRef iErrore As String) As Boolean
        Dim Ado As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_A_SOSTITUZIONE
        Return Ado._InsertNewRow(iclasse, iErrore)
    End Function


    ''' <summary>
    ''' _UpdateRowById receives the whole instance; IdAdozioni is the only id field it carries.
    ''' </summary>
    Public Function _Modifica(ByVal iclasse As TBL_Report_A_SOSTITUZIONE, ByRef iErrore As String) As Boolean
        Dim Ado As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_A_SOSTITUZIONE
        Return Ado._UpdateRowById(iclasse, iErrore)
    End Function

    ''' <summary>
    ''' No filter or instance is passed; only the error string reaches the query object.
    ''' </summary>
    Public Function _Truncate(ByRef iErrore As String) As Boolean
        Dim Ado As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_A_SOSTITUZIONE
        Return Ado._Truncate(iErrore)
    End Function

    ''' <summary>
    ''' idIn is forwarded as a single string, neither parsed nor checked here.
    ''' </summary>
    Public Function _CancellaidIn(ByVal idIn As String, ByRef iErrore As String) As Boolean
        Dim Ado As New CALRIRIA.DATABASE.Query.DATI.TBL.TBL_Report_A_SOSTITUZIONE
        Return Ado._DeleteRowById_IN(idIn, iErrore)
    End Function

    ''' <summary>
    ''' Target table name matches the one _GetSchema gives its DataTable, so a schema table filled
    ''' by a caller lines up with this call by name.
    ''' </summary>
    Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
        Return CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivo(iDT, "TBL_Report_A_SOSTITUZIONE", Err)
    End Function

    ''' <summary>
    ''' File name and terminator are forwarded unchanged to the same target table as _InsertMassivo.
    ''' </summary>
    Public Function _InsertMassivoByfile(ByVal Inomefile As String, ByVal iCarattereTerminatore As String, ByRef Err As String) As Boolean
        Return CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(Inomefile, "TBL_Report_A_SOSTITUZIONE", iCarattereTerminatore, Err)
    End Function

End Class

End Namespace
