Imports CALRIRIA.DATABASE.Mapping.GALTADEX.DIZ

Namespace Query.GALTADEX_OVH.GALTADEX.DIZ
    Public Class GALTADEX_DIZ_ENASARCO
        ''' <summary>
        ''' Returns every GALTADEX_DIZ_ENASARCO row sorted by anno. On an exception it returns
        ''' Nothing and puts the message in iErr.
        ''' </summary>
        Public Function GetRecord(ByVal iIdAnnoSociale As Integer, iFlagtest As Boolean,
                                          ByRef iErr As String) As DataTable
            Dim strSql$ = "Select *   FROM GALTADEX_DIZ_ENASARCO  order by anno "
            Try
                Return Application.Dbbind.PopolaOVH(strSql, iIdAnnoSociale, iFlagtest, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function

    End Class
End Namespace
