' Holds one Comuni record as public fields and sends record lookup, insert, update and delete to a
' new Comuni query object. Bulk insert goes to the shared Dbbind helper instead. Each method
' creates its own Comuni instance, so no state carries over between calls from this class. Error
' text comes back through the ByRef string argument.
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL
    Public Class TBL_COMUNI


        Public IDComune As Int32
        Public IDProvincia As Int32
        Public Comune As String
        Public CodiceComuneDiNascita As String
        Public CAP As String

#Region "Costruttore:"
        ''' <summary>
        ''' Ids start at -1 and text at an empty string. These are the values a new instance carries
        ''' into GetRecord or the row methods unless the caller sets them first.
        ''' </summary>
        Public Sub New()
            IDComune = -1
            IDProvincia = -1
            IDComune = -1
            IDProvincia = -1
            Comune = ""
            CodiceComuneDiNascita = ""
            CAP = ""

        End Sub
#End Region

        ''' <summary>
        ''' The filter is the iClasse argument, not this instance. The like flag, the order-by text
        ''' and the error string go to Comuni.GetRecord unchanged.
        ''' </summary>
        Public Function _GetRecord(iClasse As TBL_COMUNI, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim obj As New Comuni()
            Return obj.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)
        End Function

        Public Function _inserisci(iclasse As TBL_COMUNI, ByRef iErrore As String) As Boolean
            Dim operationManager As New Comuni()
            Return operationManager._InsertNewRow(iclasse, iErrore)

        End Function

        Public Function _Modifica(iclasse As TBL_COMUNI, ByRef iErrore As String) As Boolean
            Dim operationManager As New Comuni()
            Return operationManager._UpdateRowById(iclasse, iErrore)

        End Function

        Public Function _Cancella(iclasse As TBL_COMUNI, ByRef iErrore As String) As Boolean
            Dim operationManager As New Comuni()
            Return operationManager._DeleteRowById(iclasse, iErrore)

        End Function

        ''' <summary>
        ''' Skips the Comuni object and gives iDT, with the fixed table name "Comuni", to
        ''' Dbbind.InsertMassivo. Both the table and Err are passed ByRef.
        ''' </summary>
        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Return Query.Application.Dbbind.InsertMassivo(iDT, "Comuni", Err)
        End Function

    End Class
End Namespace
