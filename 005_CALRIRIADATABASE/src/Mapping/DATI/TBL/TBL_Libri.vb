' Holds one Libri record as public fields: codes and prices as Double, everything else as text.
' The methods fall into three groups, all forwarded to a freshly created Libri object. The first
' group is a record lookup and a list lookup driven by a filled record. The second is a set of
' agency/province lookups that take no record, with one variant that filters by province and CODED
' text. The third covers insert, update and delete by id. Bulk insert alone bypasses Libri and
' goes to Dbbind with the table name "Libri".
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL
    Public Class TBL_Libri
        Public DATA As String
        Public UTENTE As String
        Public ANN As String
        Public CDPAR As Double
        Public CODAGG As Double
        Public AUTORE As String
        Public DEPAR As String
        Public CODMAT As Double
        Public CODED As Double
        Public CODROM As String
        Public CODLIB As String
        Public CODOPE As String
        Public VOL As String
        Public VOLB As String
        Public CODDIS As String
        Public CODBAR As String
        Public PREZZO As Double
        Public EURO As Double
        Public VARIATO As String
        Public DATPRE As String
        Public CONTROLLO As String
        Public TIPSCU As String
        Public CL1 As String
        Public CL2 As String
        Public CL3 As String
        Public CL4 As String
        Public CL5 As String
        Public TIPSCU1 As String
        Public TIPSCU2 As String
        Public TIPSCU3 As String
        Public PAGINE As Double
        Public PAGINE1 As String
        Public NOVITA As String
        Public SCONTO As Double
        Public TIPLIB As String
        Public ALIVA As String
        Public ESAURITO As String
        Public NOTAC As String
        Public SCORTA As Double
        Public RIORDI As Double
        Public UBICAZ As String
        Public ESPORT As String
        Public ANNOEDI As String
        Public CodISBN As String


#Region "Costruttore:"
        ''' <summary>
        ''' Every Double field (CDPAR, CODAGG, CODMAT, CODED, PREZZO, EURO, PAGINE, SCONTO, SCORTA,
        ''' RIORDI) starts at -1, and every String field starts empty. Dates such as DATA and DATPRE
        ''' are held as text.
        ''' </summary>
        Public Sub New()
            DATA = ""
            UTENTE = ""
            ANN = ""
            CDPAR = -1
            CODAGG = -1
            AUTORE = ""
            DEPAR = ""
            CODMAT = -1
            CODED = -1
            CODROM = ""
            CODLIB = ""
            CODOPE = ""
            VOL = ""
            VOLB = ""
            CODDIS = ""
            CODBAR = ""
            PREZZO = -1
            EURO = -1
            VARIATO = ""
            DATPRE = ""
            CONTROLLO = ""
            TIPSCU = ""
            CL1 = ""
            CL2 = ""
            CL3 = ""
            CL4 = ""
            CL5 = ""
            TIPSCU1 = ""
            TIPSCU2 = ""
            TIPSCU3 = ""
            PAGINE = -1
            PAGINE1 = ""
            NOVITA = ""
            SCONTO = -1
            TIPLIB = ""
            ALIVA = ""
            ESAURITO = ""
            NOTAC = ""
            SCORTA = -1
            RIORDI = -1
            UBICAZ = ""
            ESPORT = ""
            ANNOEDI = ""
            CodISBN = ""

        End Sub
#End Region

        ''' <summary>
        ''' Takes a like flag but no ordering. Compare _GetLibri, which takes an ordering but no
        ''' like flag.
        ''' </summary>
        Public Function _GetRecord(iClasse As TBL_Libri, iFlagLike As Boolean, ByRef iErr As String) As DataTable
            Dim obj As New Libri()
            Return obj.GetRecord(iClasse, iFlagLike, iErr)
        End Function

        ''' <summary>
        ''' The record filter is iClasse, and the rows come back in the iOrderBy order given to
        ''' Libri.GetLibri.
        ''' </summary>
        Public Function _GetLibri(iClasse As TBL_Libri, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim obj As New Libri()
            Return obj.GetLibri(iClasse, iOrderBy, iErr)
        End Function

        ''' <summary>
        ''' No record filter is passed; only the ordering and the error string reach
        ''' GetLibriAgenziaProvincia.
        ''' </summary>
        Public Function _GetLibriAgenziaProvince(iOrderBy As String, ByRef iErr As String) As DataTable
            Dim obj As New Libri()
            Return obj.GetLibriAgenziaProvincia(iOrderBy, iErr)
        End Function

        ''' <summary>
        ''' Same inputs as the lookup above; the choice between the two is made only by which Libri
        ''' method is called.
        ''' </summary>
        Public Function _GetLibriAgenziaProvinceConAdozioni(iOrderBy As String, ByRef iErr As String) As DataTable
            Dim obj As New Libri()
            Return obj.GetLibriAgenziaProvinciaConAdozioni(iOrderBy, iErr)
        End Function
        ''' <summary>
        ''' The province and CODED filters arrive as strings, not the Int32 and Double types used by
        ''' the fields. They are passed unchanged to
        ''' GetLibriAgenziaProvinciaConAdozioni_FilterdByProvincia, whose name is spelled as shown.
        ''' </summary>
        Public Function _GetLibriAgenziaProvinceConAdozioni_FilteredByIdProvincia(iidProvinciaIn As String, iCodEDin As String, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim obj As New Libri()
            Return obj.GetLibriAgenziaProvinciaConAdozioni_FilterdByProvincia(iidProvinciaIn, iCodEDin, iOrderBy, iErr)
        End Function

        ''' <summary>
        ''' Takes only an ordering, like the other agency/province lookups.
        ''' </summary>
        Public Function _GetLibriAgenziaProvince_Concorrenza(iOrderBy As String, ByRef iErr As String) As DataTable
            Dim obj As New Libri()
            Return obj.GetLibriAgenziaProvincia_Concorrenza(iOrderBy, iErr)
        End Function

        ''' <summary>
        ''' Insert uses every field of iclasse as set by the caller, so fields left alone reach
        ''' Libri with their constructor defaults of -1 or empty text.
        ''' </summary>
        Public Function _inserisci(iclasse As TBL_Libri, ByRef iErrore As String) As Boolean
            Dim operationManager As New Libri()
            Return operationManager._InsertNewRow(iclasse, iErrore)

        End Function

        ''' <summary>
        ''' Update and delete are matched by id inside Libri, so the identifying fields of iclasse
        ''' must hold the target row's values.
        ''' </summary>
        Public Function _Modifica(iclasse As TBL_Libri, ByRef iErrore As String) As Boolean
            Dim operationManager As New Libri()
            Return operationManager._UpdateRowById(iclasse, iErrore)

        End Function

        Public Function _Cancella(iclasse As TBL_Libri, ByRef iErrore As String) As Boolean
            Dim operationManager As New Libri()
            Return operationManager._DeleteRowById(iclasse, iErrore)

        End Function

        ''' <summary>
        ''' The table name is fixed as "Libri"; iDT and Err are passed ByRef to
        ''' Dbbind.InsertMassivo.
        ''' </summary>
        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Return Query.Application.Dbbind.InsertMassivo(iDT, "Libri", Err)
        End Function


    End Class
End Namespace
