Namespace Utility.FTP.Report
Public Class Report
    Private _ReportLocaleAssoluto As String
    Private _ReportLocaleRelativo As String
    Private _ReportRemoto As String

    ''' <summary>
    ''' The constructor stores both local paths as given, with no checks, and leaves _ReportRemoto
    ''' as Nothing.
    ''' </summary>
    Public Sub New(iReportLocaleAssoluto As String, iReportLocaleRelativo As String)
        _ReportLocaleAssoluto = iReportLocaleAssoluto
        _ReportLocaleRelativo = iReportLocaleRelativo
    End Sub

End Class
End Namespace
