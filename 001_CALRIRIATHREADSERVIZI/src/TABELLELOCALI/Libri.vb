' Wraps TBL_Libri to return the book list sorted by " DEPAR", clearing the error first.
Imports CALRIRIA.DATABASE

Namespace TABELLELOCALI
Public Class Libri

    Public Shared Sub GetElencoLibri(ByRef iDt As DataTable, ByRef iErrore As String)

        Dim oLIB As Mapping.DATI.TBL.TBL_Libri
        oLIB = New Mapping.DATI.TBL.TBL_Libri
        iErrore = ""
        iDt = oLIB._GetLibri(oLIB, " DEPAR", iErrore)

    End Sub

End Class
End Namespace
