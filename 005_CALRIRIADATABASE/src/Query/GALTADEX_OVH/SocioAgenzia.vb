' Counts and lists the members linked to an agency in SocioAgenzie, reading through PopolaOVH with
' errors in the ByRef iErr.
Imports CALRIRIA.DATABASE.Query
Namespace Query.GALTADEX_OVH
Public Class SocioAgenzia

    ''' <summary>
    ''' count(*) always yields one row, so an agency with no members returns 0 rather than throwing.
    ''' The catch also returns 0, so only iErr tells a failure apart from an empty agency.
    ''' </summary>
    Public Function GetNumSoci(iidAgenzia As Integer, iIdAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As Integer
        Dim Query As String = ""
        Dim SQL As String = "SELECT  count(*)    " &
                            " FROM SocioAgenzie " &
                            " WHERE IdAgenzia=" & iidAgenzia
        Try
            GetNumSoci = Application.Dbbind.PopolaOVH(SQL, iIdAnnoSociale, iFlagTest, Query).Rows(0)(0)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetNumSoci = 0
        End Try
    End Function

    ''' <summary>
    ''' Members ordered by surname. Members without a matching SocioAlnerel or qualifiche row are
    ''' dropped by the inner joins. Returns Nothing on failure.
    ''' </summary>
    Public Function GetSoci(iidAgenzia As Integer, iIdAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
        ' Socio is surname, a space, then name. With SQL Server's default NULL concatenation, a
        ' NULL in either part makes the whole Socio NULL.
        Dim SQL As String = " SELECT numTessera,Cognome + ' ' + nome Socio, " &
                            " qualifiche.descQualifica   " &
                            " FROM socioagenzie        " &
                            " inner join SocioAlnerel on socioagenzie.idsocio=SocioAlnerel.idsocio       " &
                            " inner join qualifiche on socioagenzie.idqualifica=qualifiche.IdQualifica " &
                            " WHERE socioagenzie.idagenzia=" & iidAgenzia & " " &
                            " ORDER  BY COGNOME"
        Try
            GetSoci = Application.Dbbind.PopolaOVH(SQL, iIdAnnoSociale, iFlagTest, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetSoci = Nothing
        End Try
    End Function
End Class
End Namespace
