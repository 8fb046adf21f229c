''' <summary>
''' On load, clears cmbStampanti and refills it with every installed printer name, then selects the
''' entry matching the printer in a new PrintDialog's settings, normally the system default.
''' </summary>
Public Class frmSceltaStampante
    Dim gsprint As New PrintDialog
    Private Sub frmSceltaStampante_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbStampanti.Items.Clear()

        Dim i As Integer
        For i = 0 To Drawing.Printing.PrinterSettings.InstalledPrinters.Count - 1
            cmbStampanti.Items.Add(Drawing.Printing.PrinterSettings.InstalledPrinters.Item(i))
        Next

        cmbStampanti.SelectedItem = gsprint.PrinterSettings.PrinterName

    End Sub

End Class
