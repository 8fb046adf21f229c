Imports CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.CNF

Namespace Query.GALTADEX_OVH.GALTADEX.CNF
    Public Class GALTADEX_CNF_TEMPLATEGRIGLIA
        ''' <summary>
        ''' Reads template grid rows. With iClasse.Id above 0 it returns only that ID; with 0 or
        ''' less it returns every row. iClasse must not be Nothing, since Id is read before the Try.
        ''' </summary>
        Public Function GetRecord(iClasse As CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.CNF.GALTADEX_CNF_TemplateGriglia,
                                    ByVal iIdAnnoSociale As Integer, iFlagtest As Boolean,
                                          ByRef iErr As String) As DataTable
            Dim strSql$ = "SELECT  *  " &
                "FROM  GALTADEX_CNF_TEMPLATEGRIGLIA" &
                " WHERE  1=1"
            strSql$ += IIf(iClasse.Id > 0, " And ID=" & iClasse.Id, "")
            Try
                Return Application.Dbbind.PopolaOVH(strSql, iIdAnnoSociale, iFlagtest, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function

    End Class
End Namespace
