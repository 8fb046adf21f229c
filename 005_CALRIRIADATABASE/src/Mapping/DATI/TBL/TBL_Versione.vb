' Wraps a single VersionePrg text initialised to "". It reads that text through
' Query.DATI.TBL.Versione.GetRecord with the same instance, like-flag and ordering arguments as
' the other TBL classes.
Namespace Mapping.DATI.TBL

Public Class TBL_Versione
        Public VersionePrg As String = ""

        Public Function _GetRecord(iClasse As TBL_Versione, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable
            Dim _DB As New Query.DATI.TBL.Versione
            Dim myDT As DataTable
            myDT = _DB.GetRecord(iClasse, iFlagLike, iOrderBy, iErr)
            Return myDT
        End Function
    End Class
End Namespace
