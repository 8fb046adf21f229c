' Maps one Cariche row, an IdCarica key with a DesCarica description and an Ordine value, and
' passes it to Query.DATI.TBL.Cariche for lookup, insert, update and delete. Fields get their
' defaults from initializers: -1 for the integers and empty for the text. _InsertMassivo sends a
' whole DataTable to the shared bulk insert under the table name Cariche.
Namespace Mapping.DATI.TBL
Public Class TBL_CARICHE

    Public IdCarica As Integer = -1
    Public DesCarica As String = ""
    Public Ordine As Integer = -1


    Public Function _GetRecord(ByVal iClasse As TBL_CARICHE, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
        Dim iDbq As New Query.DATI.TBL.Cariche
        Return iDbq.GetRecord(iClasse, iFlagLike, iErr)
    End Function

    Public Function _inserisci(ByVal iclasse As TBL_CARICHE, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.Cariche
        Return iQ._InsertNewRow(iclasse, iErrore)
    End Function

    Public Function _Modifica(ByVal iclasse As TBL_CARICHE, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.Cariche
        Return iQ._UpdateRowById(iclasse, iErrore)
    End Function

    Public Function _Cancella(ByVal iclasse As TBL_CARICHE, ByRef iErrore As String) As Boolean
        Dim iQ As New Query.DATI.TBL.Cariche
        Return iQ._DeleteRowById(iclasse, iErrore)
    End Function


    Public Function _InsertMassivo(ByRef iDT As DataTable, ByRef Err As String) As Boolean
        Return Query.Application.dbbind.InsertMassivo(iDT, "Cariche", Err)
    End Function
End Class
End Namespace
