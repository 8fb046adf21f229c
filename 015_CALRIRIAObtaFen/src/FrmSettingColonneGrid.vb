''' <summary>
''' Dialog that hands the caller-set _XmlFile to its embedded column control on load, lets the user
''' tick columns, and on OK saves the visible-field list before closing.
''' </summary>
Public Class FrmSettingColonneGrid
    Public _CaptionForm As String
    Public _XmlFile As String
    Private Sub FrmModificaColonneDG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = _CaptionForm
        ' The path must be assigned before PopolaCheckList runs, since the list is filled from it.
        UcAddDelColonneDG1._XmlFile = _XmlFile
        UcAddDelColonneDG1.PopolaCheckList()
    End Sub
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        UcAddDelColonneDG1.AggiornaListaCampiVisibili()
        Chiudi()
    End Sub
    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click
        Chiudi()
    End Sub
    Private Sub Chiudi()
        Me.Dispose()
        Me.Close()
    End Sub
End Class
