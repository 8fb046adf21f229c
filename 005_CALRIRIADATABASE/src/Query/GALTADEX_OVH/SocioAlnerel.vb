' Looks up a member's NumTessera by tax code through PopolaOVH.
Imports CALRIRIA.DATABASE.Query
Namespace Query.GALTADEX_OVH

Public Class SocioAlnerel

    ''' <summary>
    ''' A Nothing tax code becomes empty and quotes are doubled. No match makes Rows(0) throw, so a
    ''' missing member and a failure both return 0 with iErr set.
    ''' </summary>
    Public Function GetContatoreExport(iCodiceFiscale As String, iIdAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As Integer
        Dim Query As String = ""
        Dim SQL As String = "SELECT  NumTessera    " &
                            " FROM SocioAlnerel " &
                            " WHERE CodFisc='" & (iCodiceFiscale & "").Replace("'", "''") & "'"
        Try
            GetContatoreExport = Application.Dbbind.PopolaOVH(SQL, iIdAnnoSociale, iFlagTest, Query).Rows(0)(0)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetContatoreExport = 0
        End Try
    End Function


End Class
End Namespace
