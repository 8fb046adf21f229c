' Wraps the counter options record behind the OPZIONI_CONTATORI query class, whose read and insert
' take no filter. ContatoreCFDocenti is the only field.
Namespace Mapping.DATI.CNF
Public Class CNF_OPZIONICONTATORI
    Public ContatoreCFDocenti As Integer = 0

    Public Sub New()
        ContatoreCFDocenti = 0
    End Sub

    Public Function _GetRecord(ByRef iErr As String) As DataTable
        Dim q As New Query.DATI.CNF.OPZIONI_CONTATORI
        Return q.GetRecord(iErr)

    End Function

    Public Function _InsertNewRow(ByRef Err As String) As Boolean
        Dim q As New Query.DATI.CNF.OPZIONI_CONTATORI
        Return q._InsertRow(Err)
    End Function
    Public Function _Modifica(iClasse As CNF_OPZIONICONTATORI, ByRef iErrore As String) As Boolean
        Dim q As New Query.DATI.CNF.OPZIONI_CONTATORI
        Return q._UpdateRow(iClasse, iErrore)
    End Function

    ''' <summary>
    ''' Makes sure a record exists before incrementing. It reads the record, inserts one if the
    ''' table is Nothing or empty, and then asks the query to update the counter. The read has to
    ''' come first so the insert happens only when nothing is stored.
    ''' </summary>
    Public Function _AggiornaContatoreCFDocenti(ByRef iErrore As String) As Boolean
        Dim q As New Query.DATI.CNF.OPZIONI_CONTATORI
        Dim dt1 As DataTable
        dt1 = _GetRecord(iErrore)

        ' se non ho record devo inserirlo
        If dt1 Is Nothing OrElse dt1.Rows.Count = 0 Then
            _InsertNewRow(iErrore)
        End If


        ' Only the update's result is returned.
        Return q._UpdateContatore(iErrore)
    End Function
End Class
End Namespace
