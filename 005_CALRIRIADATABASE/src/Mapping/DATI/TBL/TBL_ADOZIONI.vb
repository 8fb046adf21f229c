' Row type for the adoption data, held as public fields and passed into a new Adozioni query
' object on every call. Reads go through _GetRecord, _GetParametrico and several list queries.
' Writes cover insert, update, delete of one instance or of an id list, and truncate, each
' returning Boolean with a ByRef error string. _GetSchema builds an empty DataTable shaped like
' the fields for a caller to fill and hand to _InsertMassivo, while _InsertMassivoByfile loads
' directly from a file. Both bulk paths target the table name "Adozioni".
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL
Public Class TBL_ADOZIONI

    ''' <summary>
    ''' Set only by the constructor and by _GetElencoLibriAdozioniStatistche; the other methods have
    ''' their own iErrore or iErr parameters, which shadow or replace this field.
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
    ''' Integer fields start at -1 and strings at empty string, so no field is Nothing when the
    ''' instance reaches the query layer.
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
    ''' iClasse is ByVal but is a class, so the query object receives the caller's own instance as
    ''' the filter, together with iFlagLike.
    ''' </summary>
    Public Function _GetRecord(ByVal iClasse As TBL_ADOZIONI, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
        Dim dtr As DataTable
        Dim Ado As New CALRIRIA.DATABASE.Query.DATI.TBL.Adozioni
        dtr = Ado.GetRecord(iClasse, iFlagLike, iErr)
        Return dtr
    End Function

    Public Function _GetParametrico(ByVal iCampo As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByRef iErrore As String) As DataTable
        Dim dtr As DataTable
        Dim ADozioni As New CALRIRIA.DATABASE.Query.DATI.TBL.Adozioni
        dtr = ADozioni.GetParametrico(iCampo, iWhere, iGroupBy, iOrderBy, iErrore)
        Return dtr
    End Function

    ''' <summary>
    ''' This method has no error argument. After the call, the query object's iErrore is copied into
    ''' Me.iErrore, so a caller checks that field on the same instance.
    ''' </summary>
    Public Function _GetElencoLibriAdozioniStatistche(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ADOZIONI, ByVal iSubQuery As String, ByVal iOrderBy As String) As DataTable
        Dim Adozione As New CALRIRIA.DATABASE.Query.DATI.TBL.Adozioni
        Dim dtr As DataTable
        dtr = Adozione.GetElencoLibriAdozioniStatistiche(iClasse, iSubQuery, iOrderBy)
        Me.iErrore = Adozione.iErrore
        Return dtr
    End Function

    Public Function _GetElencoLibriAdozioniStampe(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ADOZIONI, ByVal iDatiAziendali As CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria, ByVal iSubQuery As String, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim Adozione As New CALRIRIA.DATABASE.Query.DATI.TBL.Adozioni
        Dim dtr As DataTable
        dtr = Adozione.GetElencoLibriAdozioniStampe(iClasse, iDatiAziendali, iSubQuery, iOrderBy, iErr)
        Return dtr
    End Function

    ''' <summary>
    ''' As _GetElencoLibriAdozioniStampe, with iExtraFiltri (a bare condition, no leading AND)
    ''' joined to iSubQuery with " And ".
    ''' </summary>
    Public Function _GetElencoLibriAdozioniStampeExtraFiltri(ByVal iClasse As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ADOZIONI, ByVal iExtraFiltri As String, ByVal iDatiAziendali As CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria, ByVal iSubQuery As String, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim Adozione As New CALRIRIA.DATABASE.Query.DATI.TBL.Adozioni
        Dim dtr As DataTable
        ' With iSubQuery "AnnoAdo = 10" and iExtraFiltri "CodEditore = 5", the query receives
        ' "AnnoAdo = 10 And CodEditore = 5". Nothing or an empty string leaves iSubQuery as given,
        ' and because iSubQuery is ByVal the caller's string is unchanged.
        If Not String.IsNullOrEmpty(iExtraFiltri) Then iSubQuery &= " And " & iExtraFiltri
        dtr = Adozione.GetElencoLibriAdozioniStampe(iClasse, iDatiAziendali, iSubQuery, iOrderBy, iErr)
        Return dtr
    End Function


    Public Function _GetElencoLibriAdozioniByCodScuola(ByVal iCodScuola As String, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        ' iErr is cleared first, so a message left over from an earlier call cannot survive a call
        ' in which the query layer writes nothing.
        iErr = ""
        Dim Adozione As New CALRIRIA.DATABASE.Query.DATI.TBL.Adozioni
        Dim dtr As DataTable
        dtr = Adozione.GetElencoLibriAdozioniByCodScuola(iCodScuola, iFlagLike, iOrderBy, iErr)
        Return dtr
    End Function

    ''' <summary>
    ''' Province, extra filters and ordering are forwarded unchanged to GetElencoDisciplinePerProv.
    ''' </summary>
    Public Function _GetDisciplineAdottate_X_Prov(ByVal iProv As String, ByVal iFiltriAggiuntivi As String, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim Adozioni As New CALRIRIA.DATABASE.Query.DATI.TBL.Adozioni
        Dim dtr As DataTable
        dtr = Adozioni.GetElencoDisciplinePerProv(iProv, iFiltriAggiuntivi, iOrderBy, iErr)
        Return dtr
    End Function


    ''' <summary>
    ''' Builds an empty DataTable named TBL_ADOZIONI with one column per field. Column types follow
    ''' the fields except CodTipoScuola, which is String here. On exception it returns False without
    ''' writing iErrore, and DtSchema may hold a partly built table.
    ''' </summary>
    Public Function _GetSchema(ByRef DtSchema As DataTable, ByRef iErrore As String) As Boolean

        Try
            DtSchema = New DataTable("TBL_ADOZIONI")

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
    ''' The whole instance is passed on, so every field, not just IdAdozioni, reaches _InsertNewRow.
    ''' </summary>
    Public Function _inserisci(ByVal iclasse As TBL_ADOZIONI, ByRef iErrore As String) As Boolean
        Dim Ado As New CALRIRIA.DATABASE.Query.DATI.TBL.Adozioni
        Return Ado._InsertNewRow(iclasse, iErrore)
    End Function


    ''' <summary>
    ''' _UpdateRowById receives the full instance; IdAdozioni is the only id field it carries.
    ''' </summary>
    Public Function _Modifica(ByVal iclasse As TBL_ADOZIONI, ByRef iErrore As String) As Boolean
        Dim Ado As New CALRIRIA.DATABASE.Query.DATI.TBL.Adozioni
        Return Ado._UpdateRowById(iclasse, iErrore)
    End Function

    ''' <summary>
    ''' Like _Modifica, this hands the full instance to the ById method, so IdAdozioni must hold the
    ''' key of the row to remove.
    ''' </summary>
    Public Function _Cancella(ByVal iclasse As TBL_ADOZIONI, ByRef iErrore As String) As Boolean
        Dim Ado As New CALRIRIA.DATABASE.Query.DATI.TBL.Adozioni
        Return Ado._DeleteRowById(iclasse, iErrore)
    End Function

    ''' <summary>
    ''' Takes no instance or filter; only the error string goes to the query object.
    ''' </summary>
    Public Function _Truncate(ByRef iErrore As String) As Boolean
        Dim Ado As New CALRIRIA.DATABASE.Query.DATI.TBL.Adozioni
        Return Ado._Truncate(iErrore)
    End Function

    ''' <summary>
    ''' idIn is forwarded as one string, neither parsed nor checked here.
    ''' </summary>
    Public Function _CancellaidIn(ByVal idIn As String, ByRef iErrore As String) As Boolean
        Dim Ado As New CALRIRIA.DATABASE.Query.DATI.TBL.Adozioni
        Return Ado._DeleteRowById_IN(idIn, iErrore)
    End Function

    ''' <summary>
    ''' The target table name is the literal "Adozioni", which differs from the TBL_ADOZIONI name
    ''' that _GetSchema gives its DataTable.
    ''' </summary>
    Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
        Return CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivo(iDT, "Adozioni", Err)
    End Function

    ''' <summary>
    ''' The file name and iCarattereTerminatore are forwarded unchanged, with the same "Adozioni"
    ''' target as _InsertMassivo.
    ''' </summary>
    Public Function _InsertMassivoByfile(ByVal Inomefile As String, ByVal iCarattereTerminatore As String, ByRef Err As String) As Boolean
        Return CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(Inomefile, "Adozioni", iCarattereTerminatore, Err)
    End Function

End Class

End Namespace
