' Holds one agency record as public fields and loads it through the AgenzieAlnerel query class.
' The parameterless constructor gives placeholder values: -1 for numbers, empty strings, and
' Nothing for the date. The loading constructor asks the query for the row by id and year, then
' copies the first row column by column. The other methods are pass-throughs that read no field of
' the instance, so the object's own state plays no part in them.
Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Query.GALTADEX_OVH

Namespace Mapping.OVH.ServiziEditoriali
Public Class AgenzieAlnerel

    ''' <summary>
    ''' Unlike the other fields, this one has no initializer. It reads 0 until a constructor sets
    ''' it, and -1 there marks an object that holds no loaded record.
    ''' </summary>
    Public IdAgenziaAlnerel As Integer
    Public IdSezione As Integer = -1
    ''' <summary>
    ''' Assigning Nothing to a Date field stores Date.MinValue, not a null.
    ''' </summary>
    Public [Data] As Date = Nothing
    Public DisPro As String = ""
    Public Codice As String = ""
    Public CodAgg As Integer = -1
    Public CodCli As String = ""
    Public RagSoc As String = ""
    Public Indirizzo As String = ""
    Public Cap As String = ""
    Public IdComune As Integer = -1
    Public IdProvincia As Integer = -1
    Public IdRegione As Integer = -1
    Public Piva As String = ""
    Public Telefono As String = ""
    Public Telefono2 As String = ""
    Public Fax As String = ""
    Public Email As String = ""
    Public Sito As String = ""
    Public Note As String = ""
    Public Flag_dg As String = ""
    Public FlagSta As String = ""
    Public Adoz As Integer = -1
    Public ggAper As String = ""
    Public OraAper As String = ""
    Public Memo1 As String = ""
    Public MemoPro As String = ""
    Public Esport As String = ""
    Public Controllo As String = ""
    Public ContEsport As Integer = -1
    Public TipoExportScuola As Integer = -1
    Public ContEsportTrend As Integer = -1
    Public [FlagDistretti] As Integer = -1
    Public [EmailPec] As String = ""
    Public [CodiceSDI] As String = ""

    ''' <summary>
    ''' Restates the initializer values and adds -1 for IdAgenziaAlnerel, so a blank object looks
    ''' the same as a failed load.
    ''' </summary>
    Public Sub New()
        IdAgenziaAlnerel = -1
        IdSezione = -1
        [Data] = Nothing
        DisPro = ""
        Codice = ""
        CodAgg = -1
        CodCli = ""
        RagSoc = ""
        Indirizzo = ""
        Cap = ""
        IdComune = -1
        IdProvincia = -1
        IdRegione = -1
        Piva = ""
        Telefono = ""
        Telefono2 = ""
        Fax = ""
        Email = ""
        Sito = ""
        Note = ""
        Flag_dg = ""
        FlagSta = ""
        Adoz = -1
        ggAper = ""
        OraAper = ""
        Memo1 = ""
        MemoPro = ""
        Esport = ""
        Controllo = ""
        ContEsport = -1
        TipoExportScuola = -1
        ContEsportTrend = -1
        [FlagDistretti] = -1
        [EmailPec] = ""
        [CodiceSDI] = ""
    End Sub
    ''' <summary>
    ''' Field initializers run before this body, so every field already holds its placeholder when
    ''' the lookup starts. iErrore goes to the query by reference, so any error text it writes
    ''' reaches the caller.
    ''' </summary>
    Public Sub New(ByVal iidAgenziaAlnerel As Integer, ByVal iAnnoSociale As Integer, ByVal IFlagTest As Boolean, ByRef iErrore As String)
        ''_________setup oggetto classe
        IdAgenziaAlnerel = iidAgenziaAlnerel
        ''________________

        Dim ClsQuery As New Query.GALTADEX_OVH.AgenzieAlnerel

        Dim dt As DataTable = ClsQuery.GetRecordById(iidAgenziaAlnerel, iAnnoSociale, IFlagTest, iErrore)
        ' With no table or no row, IdAgenziaAlnerel goes back to -1 and every other field keeps its
        ' default. This is the only not-found signal.
        If (dt Is Nothing OrElse dt.Rows.Count = 0) Then
            IdAgenziaAlnerel = -1
            Return
        End If

        '__________valorizzo la classe dall'oggetto
        IdAgenziaAlnerel = dt.Rows(0)("IdAgenziaAlnerel")
        IdSezione = dt.Rows(0)("IdSezione")
        [Data] = dt.Rows(0)("Data")
        ' ToString turns a DBNull into an empty string, so this Catch only comes into play for a
        ' missing column.
        Try
            DisPro = dt.Rows(0)("DisPro").ToString()
        Catch ex As Exception
            DisPro = ""
        End Try
        Codice = dt.Rows(0)("Codice")
        ' On failure CodAgg keeps its -1 placeholder, unlike ContEsport and ContEsportTrend below,
        ' which fall back to 0.
        Try
            CodAgg = dt.Rows(0)("CodAgg")

        Catch ex As Exception

        End Try
        CodCli = dt.Rows(0)("CodCli")
        RagSoc = dt.Rows(0)("RagSoc")
        Indirizzo = dt.Rows(0)("Indirizzo")
        Cap = dt.Rows(0)("Cap")
        IdComune = dt.Rows(0)("IdComune")
        IdProvincia = dt.Rows(0)("IdProvincia")
        IdRegione = dt.Rows(0)("IdRegione")
        Piva = dt.Rows(0)("Piva")
        Telefono = dt.Rows(0)("Telefono")
        Telefono2 = dt.Rows(0)("Telefono2")
        Fax = dt.Rows(0)("Fax")
        Email = dt.Rows(0)("Email")
        Sito = dt.Rows(0)("Sito")
        Note = dt.Rows(0)("Note")
        Flag_dg = dt.Rows(0)("Flag_dg")
        FlagSta = dt.Rows(0)("FlagSta")
        Adoz = dt.Rows(0)("Adoz")
        ggAper = dt.Rows(0)("ggAper")
        ' These four use ToString, so a null column becomes an empty string instead of throwing.
        OraAper = dt.Rows(0)("OraAper").ToString()
        Memo1 = dt.Rows(0)("Memo1").ToString()
        MemoPro = dt.Rows(0)("MemoPro").ToString()
        Esport = dt.Rows(0)("Esport").ToString()
        Controllo = dt.Rows(0)("Controllo")
        ' A failed read leaves 0 here, not -1, so a missing counter reads the same as a zero one.
        Try
            ContEsport = dt.Rows(0)("ContEsport")

        Catch ex As Exception
            ContEsport = 0
        End Try
        TipoExportScuola = dt.Rows(0)("TipoExportScuola")
        Try
            ContEsportTrend = dt.Rows(0)("ContEsportTrend")

        Catch ex As Exception
            ContEsportTrend = 0
        End Try
        [FlagDistretti] = dt.Rows(0)("FlagDistretti")


        ' On failure EmailPec and CodiceSDI keep the empty string they started with.
        Try
            EmailPec = dt.Rows(0)("EmailPec").ToString()
        Catch ex As Exception

        End Try
        Try

            CodiceSDI = dt.Rows(0)("CodiceSDI").ToString()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The IdAgenziaAlnerel parameter hides the field of the same name. The count depends only on
    ''' the arguments, never on this instance.
    ''' </summary>
    Public Function _GetNumeroExport(ByVal IdAgenziaAlnerel As Integer, ByVal iPartitaIva As String, ByVal iIdAnnoSociale As Integer, ByVal iFlagtest As Boolean, ByRef iErr As String) As Integer

        Dim ClsQuery As New Query.GALTADEX_OVH.AgenzieAlnerel
        Return ClsQuery.GetContatoreExport(IdAgenziaAlnerel, iPartitaIva, iIdAnnoSociale, iFlagtest, iErr)
    End Function

    ''' <summary>
    ''' Returns the year-wide agency list straight from the query, independent of any loaded record.
    ''' </summary>
    Public Function _GetAgenzieAlnerel(ByVal iIdAnnoSociale As Integer, ByVal iFlagtest As Boolean, ByRef iErr As String) As DataTable
        Dim ClsQuery As New Query.GALTADEX_OVH.AgenzieAlnerel
        Return ClsQuery.GetAgenzie(iIdAnnoSociale, iFlagtest, iErr)
    End Function


    ''' <summary>
    ''' Writes the values of iClasse, not of this instance; pass Me to save the object you loaded.
    ''' </summary>
    Public Function _UpdateRow(ByVal iClasse As AgenzieAlnerel, ByVal iannoSociale As Integer, ByVal iFlagtest As Boolean, ByRef iErrore As String) As Boolean
        Dim ClsQuery As New Query.GALTADEX_OVH.AgenzieAlnerel
        Return ClsQuery._UpdateRow(iClasse, iannoSociale, iFlagtest, iErrore)
    End Function

End Class
End Namespace
