Imports CALRIRIA.DATABASE.Mapping.GALTADEX.STAGING

Namespace Query.GALTADEX_OVH
    Public Class RaggDistrProm
        ''' <summary>
        ''' Returns the listed columns of every RaggDistrProm row, with no filter or ordering. On an
        ''' exception it returns Nothing, and iErr receives the exception message.
        ''' </summary>
        Public Function GetRaggDistrProm(ByVal iIdAnnoSociale As Integer, iFlagTest As Boolean, ByRef iErr As String) As DataTable
            Dim strSql$ = "SELECT [DATA],[DISPRO],[CODED],[CODICE],[TIPSCU],[ZONA],[REGIONE] " & vbCrLf &
                "     , [ESPORT], [CONTROLLO], [ControlloLetti]   " & vbCrLf &
                "  FROM RaggDistrProm "
            Try
                Return Application.Dbbind.PopolaOVH(strSql, iIdAnnoSociale, iFlagTest, iErr)
            Catch ex As Exception
                iErr = ex.Message.ToString
                Return Nothing
            End Try
        End Function
    End Class

End Namespace
