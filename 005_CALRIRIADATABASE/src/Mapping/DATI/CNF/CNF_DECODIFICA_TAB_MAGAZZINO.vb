' Holds one DECODIFICA_TAB_MAGAZZINO configuration row keyed by Codice. The row can be loaded
' through the code constructor or queried through _GetRecord, and both go through the
' DECODIFICA_TAB_MAGAZZINO query class.
Namespace Mapping.DATI.CNF
Public Class CNF_DECODIFICA_TAB_MAGAZZINO
    Public Codice As String = ""
    Public Descrizione As String = ""
    Public ChiaveTabella As String = ""
    Public TipoChiave As String = ""


    Public Sub New()
        Codice = ""
        Descrizione = ""
        ChiaveTabella = ""
        TipoChiave = ""

    End Sub

    Public Sub New(iCodice As String, ByRef iErrore As String)
        ' Codice is set before the query because Me is the filter. When no row matches,
        ' Descrizione, ChiaveTabella and TipoChiave stay empty.
        Codice = iCodice

        Dim q As New Query.DATI.CNF.DECODIFICA_TAB_MAGAZZINO
        Dim dt As DataTable = q.GetRecord(Me, iErrore)

        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub

        ' ToString turns DBNull columns into empty strings, so none of these assignments needs a
        ' null check.
        Codice = dt.Rows(0).Item("Codice").ToString
        Descrizione = dt.Rows(0).Item("Descrizione").ToString
        ChiaveTabella = dt.Rows(0).Item("ChiaveTabella").ToString
        TipoChiave = dt.Rows(0).Item("TipoChiave").ToString

    End Sub

    Public Function _GetRecord(iClasse As CNF_DECODIFICA_TAB_MAGAZZINO, ByRef iErr As String) As DataTable
        Dim q As New Query.DATI.CNF.DECODIFICA_TAB_MAGAZZINO
        Return q.GetRecord(iClasse, iErr)

    End Function

End Class
End Namespace
