' Holds one DisciplineAie record, made of a single Descrizione text field. Lookup, insert, update
' and delete each go to a newly created DisciplineAie object. Bulk loading goes to the shared
' Dbbind helper under the table name "DisciplineAie".
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL
    Public Class TBL_DISCIPLINE_AIE


        Public Descrizione As String

#Region "Costruttore:"
        ''' <summary>
        ''' The only field starts as an empty string.
        ''' </summary>
        Public Sub New()
            Descrizione = ""

        End Sub
#End Region

        ''' <summary>
        ''' Filters on the iClasse argument rather than on this instance; the like flag and order
        ''' text are passed through as given.
        ''' </summary>
        Public Function _GetRecord(iClasse As TBL_DISCIPLINE_AIE, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim obj As New DisciplineAie()
            Return obj.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)
        End Function

        Public Function _inserisci(iclasse As TBL_DISCIPLINE_AIE, ByRef iErrore As String) As Boolean
            Dim operationManager As New DisciplineAie()
            Return operationManager._InsertNewRow(iclasse, iErrore)

        End Function

        Public Function _Modifica(iclasse As TBL_DISCIPLINE_AIE, ByRef iErrore As String) As Boolean
            Dim operationManager As New DisciplineAie()
            Return operationManager._UpdateRowById(iclasse, iErrore)

        End Function

        Public Function _Cancella(iclasse As TBL_DISCIPLINE_AIE, ByRef iErrore As String) As Boolean
            Dim operationManager As New DisciplineAie()
            Return operationManager._DeleteRowById(iclasse, iErrore)

        End Function

        ''' <summary>
        ''' Bulk insert uses the fixed name "DisciplineAie". The caller's DataTable and error string
        ''' go by reference to Dbbind.InsertMassivo.
        ''' </summary>
        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Return Query.Application.Dbbind.InsertMassivo(iDT, "DisciplineAie", Err)
        End Function

    End Class
End Namespace
