' Holds one GruppiEditoriali record: two Double codes and a text name. Lookup, insert, update and
' delete each go to a new GruppiEditoriali object. Bulk loading goes to the shared Dbbind helper
' with the table name "GruppiEditoriali". Nothing is kept between calls; each method's result and
' error text come straight from the query layer.
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL
    Public Class TBL_GruppiEditoriali


        Public CODRED As Double
        Public CODAGG As Double
        Public RAGGEDIT As String

#Region "Costruttore:"
        ''' <summary>
        ''' Both codes start at -1 and the name starts empty.
        ''' </summary>
        Public Sub New()
            CODRED = -1
            CODAGG = -1
            RAGGEDIT = ""

        End Sub
#End Region

        ''' <summary>
        ''' Filters on iClasse; iOrder is passed through unchanged as the ordering text.
        ''' </summary>
        Public Function _GetRecord(iClasse As TBL_GruppiEditoriali, iFlagLike As Boolean, iOrder As String, ByRef iErr As String) As DataTable
            Dim obj As New GruppiEditoriali()
            Return obj.GetRecord(iClasse, iFlagLike, iOrder, iErr)
        End Function

        Public Function _inserisci(iclasse As TBL_GruppiEditoriali, ByRef iErrore As String) As Boolean
            Dim operationManager As New GruppiEditoriali()
            Return operationManager._InsertNewRow(iclasse, iErrore)

        End Function

        ''' <summary>
        ''' Update, like delete below, is matched by id inside GruppiEditoriali, so the key fields
        ''' of iclasse must already be set.
        ''' </summary>
        Public Function _Modifica(iclasse As TBL_GruppiEditoriali, ByRef iErrore As String) As Boolean
            Dim operationManager As New GruppiEditoriali()
            Return operationManager._UpdateRowById(iclasse, iErrore)

        End Function

        Public Function _Cancella(iclasse As TBL_GruppiEditoriali, ByRef iErrore As String) As Boolean
            Dim operationManager As New GruppiEditoriali()
            Return operationManager._DeleteRowById(iclasse, iErrore)

        End Function

        ''' <summary>
        ''' The table name is fixed as "GruppiEditoriali"; iDT and Err are ByRef.
        ''' </summary>
        Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
            Return Query.Application.Dbbind.InsertMassivo(iDT, "GruppiEditoriali", Err)
        End Function

    End Class
End Namespace
