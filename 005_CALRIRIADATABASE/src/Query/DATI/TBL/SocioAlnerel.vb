Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

Namespace Query.DATI.TBL
''' <summary>
''' Reads SocioAlnerel rows into a DataTable through two query builders that share the same chain of
''' numeric equality filters taken from a TBL_SocioAlnerel. GetRecord can also match Annullato
''' exactly. GetRecord_non_annullati always keeps only rows whose Annullato is null or empty, and
''' ignores the object's Annullato. Both append an optional ORDER BY and pass the text to
''' PopolaDATI, returning Nothing with the exception message in iErr when that call throws.
''' </summary>
Public Class SocioAlnerel
    ''' <summary>
    ''' Each positive property of iClasse, and a non-empty Annullato, becomes an AND equality on the
    ''' matching column, and the rest are ignored. So an object with all numbers at zero and an
    ''' empty Annullato returns the whole table. iClasse and iOrderBy must not be Nothing, because
    ''' both are read outside the Try.
    ''' </summary>
    Function GetRecord(ByVal iClasse As TBL_SocioAlnerel, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim dt As DataTable

        ' The always-true 1=1 lets every optional condition below begin with And, whichever of
        ' them are present.
        Dim sSQL As String = "SELECT " & _
            " * " & _
            " FROM SocioAlnerel " & _
            " WHERE 1=1"
        ' Values are concatenated unquoted, so IdSocio=7 with NumTessera=300 adds And IdSocio=7
        ' And NumTessera=300. A zero or negative value cannot be searched for, because it counts
        ' as no filter.
        sSQL = sSQL + IIf(iClasse.IdSocio > 0, " And IdSocio=" & iClasse.IdSocio, "")
        sSQL = sSQL + IIf(iClasse.IdAgenziaAlnerel > 0, " And IdAgenziaAlnerel=" & iClasse.IdAgenziaAlnerel, "")
        sSQL = sSQL + IIf(iClasse.IdSezione > 0, " And IdSezione=" & iClasse.IdSezione, "")
        sSQL = sSQL + IIf(iClasse.NumTessera > 0, " And NumTessera=" & iClasse.NumTessera, "")
        sSQL = sSQL + IIf(iClasse.IdComuneNasc > 0, " And IdComuneNasc=" & iClasse.IdComuneNasc, "")
        sSQL = sSQL + IIf(iClasse.IdProvinciaNasc > 0, " And IdProvinciaNasc=" & iClasse.IdProvinciaNasc, "")
        sSQL = sSQL + IIf(iClasse.IdComuneRes > 0, " And IdComuneRes=" & iClasse.IdComuneRes, "")
        sSQL = sSQL + IIf(iClasse.IdProvinciaRes > 0, " And IdProvinciaRes=" & iClasse.IdProvinciaRes, "")
        sSQL = sSQL + IIf(iClasse.IdComuneLav > 0, " And IdComuneLav=" & iClasse.IdComuneLav, "")
        sSQL = sSQL + IIf(iClasse.IdProvinciaLav > 0, " And IdProvinciaLav=" & iClasse.IdProvinciaLav, "")
        sSQL = sSQL + IIf(iClasse.IdCaricaSezione > 0, " And IdCaricaSezione=" & iClasse.IdCaricaSezione, "")
        sSQL = sSQL + IIf(iClasse.IdCaricaNazionale > 0, " And IdCaricaNazionale=" & iClasse.IdCaricaNazionale, "")
        ' The quota, privacy, year and policy columns follow the same positive-only rule, so rows
        ' holding zero there are reached only by leaving that criterion out.
        sSQL = sSQL + IIf(iClasse.QuotaNazionale > 0, " And QuotaNazionale=" & iClasse.QuotaNazionale, "")
        sSQL = sSQL + IIf(iClasse.QuotaSezione > 0, " And QuotaSezione=" & iClasse.QuotaSezione, "")
        sSQL = sSQL + IIf(iClasse.Privacy > 0, " And Privacy=" & iClasse.Privacy, "")
        sSQL = sSQL + IIf(iClasse.ContEsport > 0, " And ContEsport=" & iClasse.ContEsport, "")
        sSQL = sSQL + IIf(iClasse.UltimoAnnoPagato > 0, " And UltimoAnnoPagato=" & iClasse.UltimoAnnoPagato, "")
        sSQL = sSQL + IIf(iClasse.PolizzaRas > 0, " And PolizzaRas=" & iClasse.PolizzaRas, "")
        sSQL = sSQL + IIf(iClasse.PolizzaPrevidenzaRas > 0, " And PolizzaPrevidenzaRas=" & iClasse.PolizzaPrevidenzaRas, "")
        sSQL = sSQL + IIf(iClasse.PolizzaPrevidenzaEnasarco > 0, " And PolizzaPrevidenzaEnasarco=" & iClasse.PolizzaPrevidenzaEnasarco, "")
        sSQL = sSQL + IIf(iClasse.PolizzaPrevidenzaINPS > 0, " And PolizzaPrevidenzaINPS=" & iClasse.PolizzaPrevidenzaINPS, "")
        ' Annullato is the only text filter. It is quoted with every single quote doubled, so X'Y
        ' becomes Annullato='X''Y' and the literal stays closed; Nothing or empty skips it.
        sSQL = sSQL + IIf(String.IsNullOrEmpty(iClasse.Annullato) = False, " And Annullato='" & Replace(iClasse.Annullato, "'", "''") & "'", "")

        ' The clause is appended verbatim after all filters, so IdSocio DESC gives Order By
        ' IdSocio DESC; a blank string leaves the order unspecified.
        If iOrderBy.Trim.Length > 0 Then
            sSQL += " Order By " & iOrderBy
        End If

        Try
            dt = PopolaDATI(sSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            dt = Nothing
        End Try

        Return dt
    End Function

    ''' <summary>
    ''' Applies the same numeric filters as GetRecord, but the starting condition already excludes
    ''' annulled rows, so iClasse.Annullato has no effect here.
    ''' </summary>
    Function GetRecord_non_annullati(ByVal iClasse As TBL_SocioAlnerel, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim dt As DataTable

        ' The parentheses keep the OR inside one condition, so the And filters added later apply
        ' to both null and zero-length rows, not only the second.
        Dim sSQL As String = "SELECT " & _
            " * " & _
            " FROM SocioAlnerel " & _
            " WHERE (Annullato is null " & _
            " or len(annullato)=0)"
        sSQL = sSQL + IIf(iClasse.IdSocio > 0, " And IdSocio=" & iClasse.IdSocio, "")
        sSQL = sSQL + IIf(iClasse.IdAgenziaAlnerel > 0, " And IdAgenziaAlnerel=" & iClasse.IdAgenziaAlnerel, "")
        sSQL = sSQL + IIf(iClasse.IdSezione > 0, " And IdSezione=" & iClasse.IdSezione, "")
        sSQL = sSQL + IIf(iClasse.NumTessera > 0, " And NumTessera=" & iClasse.NumTessera, "")
        sSQL = sSQL + IIf(iClasse.IdComuneNasc > 0, " And IdComuneNasc=" & iClasse.IdComuneNasc, "")
        sSQL = sSQL + IIf(iClasse.IdProvinciaNasc > 0, " And IdProvinciaNasc=" & iClasse.IdProvinciaNasc, "")
        sSQL = sSQL + IIf(iClasse.IdComuneRes > 0, " And IdComuneRes=" & iClasse.IdComuneRes, "")
        sSQL = sSQL + IIf(iClasse.IdProvinciaRes > 0, " And IdProvinciaRes=" & iClasse.IdProvinciaRes, "")
        sSQL = sSQL + IIf(iClasse.IdComuneLav > 0, " And IdComuneLav=" & iClasse.IdComuneLav, "")
        sSQL = sSQL + IIf(iClasse.IdProvinciaLav > 0, " And IdProvinciaLav=" & iClasse.IdProvinciaLav, "")
        sSQL = sSQL + IIf(iClasse.IdCaricaSezione > 0, " And IdCaricaSezione=" & iClasse.IdCaricaSezione, "")
        sSQL = sSQL + IIf(iClasse.IdCaricaNazionale > 0, " And IdCaricaNazionale=" & iClasse.IdCaricaNazionale, "")
        sSQL = sSQL + IIf(iClasse.QuotaNazionale > 0, " And QuotaNazionale=" & iClasse.QuotaNazionale, "")
        sSQL = sSQL + IIf(iClasse.QuotaSezione > 0, " And QuotaSezione=" & iClasse.QuotaSezione, "")
        sSQL = sSQL + IIf(iClasse.Privacy > 0, " And Privacy=" & iClasse.Privacy, "")
        sSQL = sSQL + IIf(iClasse.ContEsport > 0, " And ContEsport=" & iClasse.ContEsport, "")
        sSQL = sSQL + IIf(iClasse.UltimoAnnoPagato > 0, " And UltimoAnnoPagato=" & iClasse.UltimoAnnoPagato, "")
        sSQL = sSQL + IIf(iClasse.PolizzaRas > 0, " And PolizzaRas=" & iClasse.PolizzaRas, "")
        sSQL = sSQL + IIf(iClasse.PolizzaPrevidenzaRas > 0, " And PolizzaPrevidenzaRas=" & iClasse.PolizzaPrevidenzaRas, "")
        sSQL = sSQL + IIf(iClasse.PolizzaPrevidenzaEnasarco > 0, " And PolizzaPrevidenzaEnasarco=" & iClasse.PolizzaPrevidenzaEnasarco, "")
        sSQL = sSQL + IIf(iClasse.PolizzaPrevidenzaINPS > 0, " And PolizzaPrevidenzaINPS=" & iClasse.PolizzaPrevidenzaINPS, "")


        If iOrderBy.Trim.Length > 0 Then
            sSQL += " Order By " & iOrderBy
        End If

        Try
            dt = PopolaDATI(sSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            dt = Nothing
        End Try

        Return dt
    End Function


End Class
End Namespace
