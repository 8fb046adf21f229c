' Represents one school site as public fields and forwards reads and updates to the
' SediScolastiche query class. The constructor fills every field with a placeholder.
' _GetRecordToImport passes a filled instance to the query and can re-sort the result in memory,
' while _UpdateRow writes the values of the instance it is given. Nothing is cached, so each call
' builds a new query object.
Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Query.GALTADEX_OVH
Imports CALRIRIA.DATABASE.Query.GALTADEX
Namespace Mapping.OVH.ServiziEditoriali
Public Class SediScolastiche

#Region "Property Class"

    Public CodSede As String
    Public NomeSede As String
    Public Indirizzo As String
    Public Frazione As String
    Public Cap As String
    Public IdComune As Integer
    Public IdProvincia As Integer
    Public IdRegione As Integer
    Public Telefono As String
    Public Telefono2 As String
    Public Fax As String
    Public EmailIstituzionale As String
    Public Email As String
    Public SeVar As String
    ''' <summary>
    ''' DataVariazione and XUpdate are Date fields, so their Nothing placeholder stores
    ''' Date.MinValue rather than a null.
    ''' </summary>
    Public DataVariazione As Date
    Public Distretto As String
    Public XSocio As String
    Public TipoScuola As String
    ''' <summary>
    ''' Integer fields here start at -1, which keeps the placeholder distinct from any 0 set later.
    ''' </summary>
    Public ScuolaStatale As Integer
    Public Preside As String
    Public VicePreside As String
    Public Bibliotecario As String
    Public XSezioni As String
    Public XAlunni As String
    Public SeggioElettorale As String
    Public SantoPatrono As String
    Public PartitaIva As String
    Public XAlnerel As String
    Public XDocenti As Integer
    Public XUpdate As Date
    Public DescSperimentazione As String
    Public NoteAStampa As String
    Public NoteInterne As String
    Public SabatoChiuso As Integer
    Public FoglioScuola As Integer
    Public Sito As String
    Public OraMattinoInizio As String
    Public OraMattinoFine As String
    Public OraMattinoIntInizio As String
    Public OraMattinoIntFine As String
    Public OraPomeriggioInizio As String
    Public OraPomeriggioFine As String
    Public OraPomeriggioIntInizio As String
    Public OraPomeriggioIntFine As String
    Public codForteSistema As String
    Public DescTipoIstituto As String
    Public DescCaratteristica As String
    Public CodIstitutoRif As String
    Public CodMecc1112 As String
    Public AlunniOrgDiritto As Integer
    Public ClassiOrgFatto As Integer

#End Region

    ''' <summary>
    ''' Sets every field: -1 for integers, empty strings for text, and Nothing for the two dates.
    ''' None of the fields has an initializer, so this is the only place they get defaults.
    ''' </summary>
    Sub New()

        Me.CodSede = ""
        Me.NomeSede = ""
        Me.Indirizzo = ""
        Me.Frazione = ""
        Me.Cap = ""
        Me.IdComune = -1
        Me.IdProvincia = -1
        Me.IdRegione = -1
        Me.Telefono = ""
        Me.Telefono2 = ""
        Me.Fax = ""
        Me.EmailIstituzionale = ""
        Me.Email = ""
        Me.SeVar = ""
        Me.DataVariazione = Nothing
        Me.Distretto = ""
        Me.XSocio = ""
        Me.TipoScuola = ""
        Me.ScuolaStatale = -1
        Me.Preside = ""
        Me.VicePreside = ""
        Me.Bibliotecario = ""
        Me.XSezioni = ""
        Me.XAlunni = ""
        Me.SeggioElettorale = ""
        Me.SantoPatrono = ""
        Me.PartitaIva = ""
        Me.XAlnerel = ""
        Me.XDocenti = -1
        Me.XUpdate = Nothing
        Me.DescSperimentazione = ""
        Me.NoteAStampa = ""
        Me.NoteInterne = ""
        Me.SabatoChiuso = -1
        Me.FoglioScuola = -1
        Me.Sito = ""
        Me.OraMattinoInizio = ""
        Me.OraMattinoFine = ""
        Me.OraMattinoIntInizio = ""
        Me.OraMattinoIntFine = ""
        Me.OraPomeriggioInizio = ""
        Me.OraPomeriggioFine = ""
        Me.OraPomeriggioIntInizio = ""
        Me.OraPomeriggioIntFine = ""
        Me.codForteSistema = ""
        Me.DescTipoIstituto = ""
        Me.DescCaratteristica = ""
        Me.CodIstitutoRif = ""
        Me.CodMecc1112 = ""
        Me.AlunniOrgDiritto = -1
        Me.ClassiOrgFatto = -1

        Me.CodSede = ""
        Me.NomeSede = ""
        Me.Indirizzo = ""
        Me.Frazione = ""
        Me.Cap = ""
        Me.IdComune = -1
        Me.IdProvincia = -1
        Me.IdRegione = -1
        Me.Telefono = ""
        Me.Telefono2 = ""
        Me.Fax = ""
        Me.EmailIstituzionale = ""
        Me.Email = ""
        Me.SeVar = ""
        Me.DataVariazione = Nothing
        Me.Distretto = ""
        Me.XSocio = ""
        Me.TipoScuola = ""
        Me.ScuolaStatale = -1
        Me.Preside = ""
        Me.VicePreside = ""
        Me.Bibliotecario = ""
        Me.XSezioni = ""
        Me.XAlunni = ""
        Me.SeggioElettorale = ""
        Me.SantoPatrono = ""
        Me.PartitaIva = ""
        Me.XAlnerel = ""
        Me.XDocenti = -1
        Me.XUpdate = Nothing
        Me.DescSperimentazione = ""
        Me.NoteAStampa = ""
        Me.NoteInterne = ""
        Me.SabatoChiuso = -1
        Me.FoglioScuola = -1
        Me.Sito = ""
        Me.OraMattinoInizio = ""
        Me.OraMattinoFine = ""
        Me.OraMattinoIntInizio = ""
        Me.OraMattinoIntFine = ""
        Me.OraPomeriggioInizio = ""
        Me.OraPomeriggioFine = ""
        Me.OraPomeriggioIntInizio = ""
        Me.OraPomeriggioIntFine = ""
        Me.codForteSistema = ""
        Me.DescTipoIstituto = ""
        Me.DescCaratteristica = ""
        Me.CodIstitutoRif = ""
        Me.CodMecc1112 = ""
        Me.AlunniOrgDiritto = -1
        Me.ClassiOrgFatto = -1

    End Sub


    ''' <summary>
    ''' Fetches the rows for iClasse, the year and the test flag, then re-sorts them in memory. For
    ''' example, iOrderBy "ColA DESC, ColB" gives a new table ordered by ColA descending, with ties
    ''' broken by ColB ascending. The string must follow DataView sort syntax and name existing
    ''' columns, or setting Sort throws.
    ''' </summary>
    Public Function _GetRecordToImport(ByVal iClasse As SediScolastiche, ByVal iAnnoScolastico As Integer, ByVal iFlagTest As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim ClsQuery As New Query.GALTADEX_OVH.SediScolastiche
        Dim dtResult As DataTable = ClsQuery.GetSediScolastichetoImport(iClasse, iAnnoScolastico, iFlagTest, iErr)
        ' A Nothing result or an empty iOrderBy skips sorting and returns the table exactly as the
        ' query built it.
        If dtResult IsNot Nothing AndAlso Not String.IsNullOrEmpty(iOrderBy) Then
            dtResult.DefaultView.Sort = iOrderBy
            ' ToTable copies the sorted view into a new DataTable. Setting Sort alone does not
            ' change the row order seen through the table's Rows.
            dtResult = dtResult.DefaultView.ToTable()
        End If
        Return dtResult
    End Function

    ''' <summary>
    ''' idProvinciaIn is a string handed to the query unchanged, together with iUsaPerAlnerel, and
    ''' the result is returned as the query built it.
    ''' </summary>
    Public Function _GetRecordToImportByIdProvinciaIN(ByVal idProvinciaIn As String, ByVal iAnnoScolastico As Integer, ByVal iUsaPerAlnerel As Boolean, ByVal iFlagTest As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim ClsQuery As New Query.GALTADEX_OVH.SediScolastiche
        Return ClsQuery.GetSediScolastichetoImportbyIdProv_IN(idProvinciaIn, iAnnoScolastico, iUsaPerAlnerel, iFlagTest, iErr)
    End Function

    ''' <summary>
    ''' Writes the values of iClasse, not of this instance; the Boolean returned is the query's
    ''' result.
    ''' </summary>
    Public Function _UpdateRow(ByVal iClasse As SediScolastiche, ByVal iannoSociale As Integer, ByVal iFlagtest As Boolean, ByRef iErrore As String) As Boolean
        Dim ClsQuery As New Query.GALTADEX_OVH.SediScolastiche
        Return ClsQuery._UpdateRow(iClasse, iannoSociale, iFlagtest, iErrore)
    End Function

End Class
End Namespace
