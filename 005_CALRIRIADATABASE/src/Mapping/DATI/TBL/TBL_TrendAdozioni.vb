' Holds one row of adoption-trend figures as public fields and offers data-access methods. The two
' reads go through a new CALRIRIA.DATABASE.query.DATI.TBL.TrendAdozioni instance. The schema,
' bulk-insert and delete methods work on the ZonaAgenti table and its query class. No state is
' kept between calls; results come back as return values and errors through the ByRef error
' string.
Imports CALRIRIA.DATABASE.Query.Application
Imports System.Windows.Forms
imports CALRIRIA.STRUTTURE

Namespace Mapping.DATI.TBL
    Public Class TBL_TrendAdozioni
        Public CodScuola As String = ""
        Public ExCodice As String = ""
        Public CodEd As Integer = -1
        Public Anno As Integer = -1
        Public ProvScuola As String = ""
        Public TipoScuola As String = ""
        Public TotAdozioni As Integer = 0
        Public TotAdozGenerale As Integer = 0
        Public ValAdoz As Double = 0
        Public ValGenerale As Double = 0
        Public NumSez As Integer = 0

        ''' <summary>
        ''' The _NoNarr and _NoRel groups repeat the five totals, values and section count above,
        ''' field by field, as separate sets of figures.
        ''' </summary>
        Public TotAdozioni_NoNarr As Integer = 0
        Public TotAdozGenerale_NoNarr As Integer = 0
        Public ValAdoz_NoNarr As Double = 0
        Public ValGenerale_NoNarr As Double = 0
        Public NumSez_NoNarr As Integer = 0

        Public TotAdozioni_NoRel As Integer = 0
        Public TotAdozGenerale_NoRel As Integer = 0
        Public ValAdoz_NoRel As Double = 0
        Public ValGenerale_NoRel As Double = 0
        Public NumSez_NoRel As Integer = 0
        Public Privata As Boolean = False


#Region "DALC"

        ''' <summary>
        ''' The object passed as iClasse supplies the field values the query receives, together with
        ''' iOrderBy as text; the resulting table is returned unchecked.
        ''' </summary>
        Public Function _GetRecord(ByVal iClasse As TBL_TrendAdozioni, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim data As DataTable
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.TrendAdozioni

            'Execute procedure
            data = query.GetRecord(iClasse, iOrderBy, iErr)

            Return data

        End Function

        ''' <summary>
        ''' The field list, publisher code and year filter text are forwarded unchanged to
        ''' GetSommePerEditore, and its table is returned as is.
        ''' </summary>
        Public Function _GetSommePercodED(ByVal iArrayCampiSelect() As String, ByVal iCodEd As Integer, ByVal iWhereAnno As String, ByRef iErr As String) As DataTable
            Dim data As DataTable
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.TrendAdozioni

            'Execute procedure
            data = query.GetSommePerEditore(iArrayCampiSelect, iCodEd, iWhereAnno, iErr)

            Return data
        End Function

        Public Sub _GetSchema(ByRef DtSchema As DataTable, ByRef iErr As String)



            ' Builds the same three-column ZonaAgenti layout as TBL_ZonaAgenti._GetSchema; a
            ' failure while adding columns is caught, and iErr is not written.
            Try
                DtSchema = New DataTable("ZonaAgenti")

                'Creazione schema
                DtSchema.Columns.Add("CodMeccanografico", System.Type.GetType("System.String"))
                DtSchema.Columns.Add("IdSubAgente", System.Type.GetType("System.Int32"))
                DtSchema.Columns.Add("CodEditore", System.Type.GetType("System.Int32"))

            Catch ex As Exception

            End Try
        End Sub

        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            ' The target is the literal "ZonaAgenti", the same name _GetSchema gives its
            ' DataTable.
            Return CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivo(iDT, "ZonaAgenti", Err)
        End Function


        ''' <summary>
        ''' Deletes through the ZonaAgenti query class, passing only the sub-agent id.
        ''' </summary>
        Public Function _DeleteAll_BySubAgente(ByVal idSubAgente As Integer, ByRef iErr As String) As Boolean
            Dim query As New CALRIRIA.DATABASE.query.DATI.TBL.ZonaAgenti
            Return query._DeleteAll_byIdSubAgente(idSubAgente, iErr)
        End Function
#End Region

    End Class
End Namespace
