' Holds one Distretti record, made of text codes and two numeric ids. Lookup, insert, update and
' delete go to a fresh Distretti object on each call. Bulk insert goes to Dbbind under the table
' name "Distretti". Lookup here takes no ordering argument; only the record and the like flag
' reach the query object.
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL
    Public Class TBL_DISTRETTI


        Public CodScuola As String
        Public Denominazione As String
        Public CodDistretto As String
        Public IDProvincia As Int32
        Public IDRegione As Int32

#Region "Costruttore:"
        ''' <summary>
        ''' Text fields start empty and the two ids start at -1.
        ''' </summary>
        Public Sub New()
            CodScuola = ""
            Denominazione = ""
            CodDistretto = ""
            IDProvincia = -1
            IDRegione = -1

        End Sub
#End Region

        ''' <summary>
        ''' There is no order-by parameter, unlike most sibling classes. The result order is
        ''' whatever Distretti.GetRecord produces.
        ''' </summary>
        Public Function _GetRecord(iClasse As TBL_DISTRETTI, iFlagLike As Boolean, ByRef iErr As String) As DataTable
            Dim obj As New Distretti()
            Return obj.GetRecord(iClasse, iFlagLike, iErr)
        End Function

        Public Function _inserisci(iclasse As TBL_DISTRETTI, ByRef iErrore As String) As Boolean
            Dim operationManager As New Distretti()
            Return operationManager._InsertNewRow(iclasse, iErrore)

        End Function

        Public Function _Modifica(iclasse As TBL_DISTRETTI, ByRef iErrore As String) As Boolean
            Dim operationManager As New Distretti()
            Return operationManager._UpdateRowById(iclasse, iErrore)

        End Function

        Public Function _Cancella(iclasse As TBL_DISTRETTI, ByRef iErrore As String) As Boolean
            Dim operationManager As New Distretti()
            Return operationManager._DeleteRowById(iclasse, iErrore)

        End Function

        ''' <summary>
        ''' The table name is fixed as "Distretti". iDT and Err are ByRef, so the helper may change
        ''' either for the caller.
        ''' </summary>
        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Return Query.Application.Dbbind.InsertMassivo(iDT, "Distretti", Err)
        End Function

    End Class
End Namespace
