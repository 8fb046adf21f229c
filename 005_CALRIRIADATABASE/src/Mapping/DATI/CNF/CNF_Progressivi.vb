' Describes a named progressive-number generator: the last value issued, its date, a separator, a
' prefix, a postfix and a code length. The code constructor loads the row matching
' CodiceProgressivo through the Progressivi query. _AumentaProgressivo and _ModificaProgressivo
' change the stored value by code through the same query class. They leave the fields of the
' instance they are called on as they were.
Namespace Mapping.DATI.CNF
Public Class CNF_Progressivi
    Public CodiceProgressivo As String = ""
    Public UltimoProgressivo As String = ""
    ''' <summary>
    ''' For a Date, Nothing is DateTime.MinValue. The value stays MinValue when the column is
    ''' DBNull.
    ''' </summary>
    Public UltimaData As Date = Nothing
    Public CarattereSeparatore As String = ""
    Public Prefisso As String = ""
    Public PostFisso As String = ""
    ''' <summary>
    ''' -1 means no length has been loaded.
    ''' </summary>
    Public LunghezzaCodice As Integer = -1

    Public Sub New()
        CodiceProgressivo = ""
        UltimoProgressivo = ""
        UltimaData = Nothing
        CarattereSeparatore = ""
        Prefisso = ""
        PostFisso = ""
        LunghezzaCodice = -1

    End Sub

    Public Sub New(iCodiceProgressivo As String, ByRef iErrore As String)
        ' CodiceProgressivo is set before the query because Me is the filter. With no row, the
        ' other fields keep their initializers.
        CodiceProgressivo = iCodiceProgressivo

        Dim q As New Query.DATI.CNF.Progressivi
        Dim dt As DataTable = q.GetRecord(Me, iErrore)

        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub

        Try
            CodiceProgressivo = ""
        Catch ex As Exception
        End Try

        ' Unlike UltimaData, these columns are assigned without ToString or a DBNull check. A null
        ' in any of them therefore throws out of the constructor.
        CodiceProgressivo = dt.Rows(0).Item("CodiceProgressivo")
        UltimoProgressivo = dt.Rows(0).Item("UltimoProgressivo")
        If Not IsDBNull(dt.Rows(0).Item("UltimaData")) Then UltimaData = dt.Rows(0).Item("UltimaData")
        CarattereSeparatore = dt.Rows(0).Item("CarattereSeparatore")
        Prefisso = dt.Rows(0).Item("Prefisso")
        PostFisso = dt.Rows(0).Item("PostFisso")
        LunghezzaCodice = dt.Rows(0).Item("LunghezzaCodice")

    End Sub

    Public Function _GetRecord(iClasse As CNF_Progressivi, ByRef iErr As String) As DataTable
        Dim q As New Query.DATI.CNF.Progressivi
        Return q.GetRecord(iClasse, iErr)

    End Function

    ''' <summary>
    ''' Increments the stored value for the given code in the database. This instance's fields are
    ''' not refreshed.
    ''' </summary>
    Public Function _AumentaProgressivo(iCodiceProgressivo As String, ByRef iErrore As String) As Boolean
        Dim q As New Query.DATI.CNF.Progressivi
        Return q._UpdateAumentaProgressivo(iCodiceProgressivo, iErrore)
    End Function

    ''' <summary>
    ''' Sets the stored value to iProgressivo, which is an Integer, while UltimoProgressivo is held
    ''' here as a String.
    ''' </summary>
    Public Function _ModificaProgressivo(iCodiceProgressivo As String, iProgressivo As Integer, ByRef iErrore As String) As Boolean
        Dim q As New Query.DATI.CNF.Progressivi
        Return q._UpdateRowProgressivo(iCodiceProgressivo, iProgressivo, iErrore)
    End Function
End Class
End Namespace
