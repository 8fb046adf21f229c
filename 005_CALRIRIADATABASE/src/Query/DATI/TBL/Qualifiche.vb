Imports CALRIRIA.DATABASE.Query.Application

Namespace Query.DATI.TBL

    ''' <summary>
    ''' Each filter is added only when it is set, so a TBL_Qualifiche with IdQualifica 0 and a blank
    ''' DescQualifica returns every row.
    ''' </summary>
    Public Class Qualifiche
        Public Function GetRecord(ByVal iClasse As Mapping.DATI.TBL.TBL_Qualifiche, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim sSQL As String = "SELECT IdQualifica, DescQualifica FROM Qualifiche WHERE 1=1"
            If iClasse.IdQualifica > 0 Then sSQL &= " AND IdQualifica=@IdQualifica"
            ' With iFlagLike the description is a prefix match, so "Doc" becomes LIKE 'Doc%' and
            ' finds "Docente"; otherwise it must match exactly after trimming.
            If iClasse.DescQualifica.Trim.Length > 0 Then sSQL &= If(iFlagLike, " AND DescQualifica LIKE @DescQualifica + '%'", " AND DescQualifica=@DescQualifica")
            If iOrderBy.Trim.Length > 0 Then sSQL &= " ORDER BY " & iOrderBy
            ' Both parameters are always passed, and any the WHERE clause doesn't name go unused;
            ' a failure returns Nothing with the exception text in iErr.
            Return EseguiComando.Leggi(sSQL, iErr, "@IdQualifica", iClasse.IdQualifica, "@DescQualifica", iClasse.DescQualifica.Trim)
        End Function
    End Class

    ''' <summary>
    ''' Same filter rules as Qualifiche: IDRegione above 0, and a prefix or exact match on Regione.
    ''' </summary>
    Public Class Regioni
        Public Function GetRecord(ByVal iClasse As Mapping.DATI.TBL.TBL_Regioni, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim sSQL As String = "SELECT IDRegione, Regione FROM Regioni WHERE 1=1"
            If iClasse.IDRegione > 0 Then sSQL &= " AND IDRegione=@IDRegione"
            If iClasse.Regione.Trim.Length > 0 Then sSQL &= If(iFlagLike, " AND Regione LIKE @Regione + '%'", " AND Regione=@Regione")
            If iOrderBy.Trim.Length > 0 Then sSQL &= " ORDER BY " & iOrderBy
            Return EseguiComando.Leggi(sSQL, iErr, "@IDRegione", iClasse.IDRegione, "@Regione", iClasse.Regione.Trim)
        End Function
    End Class

    Public Class TBL_RaggDistrProm
        ''' <summary>
        ''' Returns Dbbind.TruncateTable's result for TBL_RaggDistrProm, with any error text in Err.
        ''' </summary>
        Public Function _truncate(ByRef Err As String) As Boolean
            Return Dbbind.TruncateTable("TBL_RaggDistrProm", Err)
        End Function
    End Class

End Namespace
