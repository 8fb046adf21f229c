''' <summary>
''' Each of the three buttons records an operation kind in _Interfaccia and then closes the form, so
''' callers read that field after the form closes.
''' </summary>
Public Class FRM_SCELTA_TIPOMOV
    ''' <summary>
    ''' Keeps its default value if the form is closed without pressing any button.
    ''' </summary>
    Public _Interfaccia As COSTANTI.Interfacce.Magazzino.TipoOperazione

    Private Sub cmd_annulla_Click(sender As Object, e As EventArgs) Handles cmd_annulla.Click
        _Interfaccia = COSTANTI.Interfacce.Magazzino.TipoOperazione.Annulla
        Me.Close()
    End Sub

    Private Sub cmd_carico_Click(sender As Object, e As EventArgs) Handles cmd_carico.Click
        _Interfaccia = COSTANTI.Interfacce.Magazzino.TipoOperazione.Carico
        Me.Close()
    End Sub

    Private Sub cmd_Scarico_Click(sender As Object, e As EventArgs) Handles cmd_Scarico.Click
        _Interfaccia = COSTANTI.Interfacce.Magazzino.TipoOperazione.Scarico
        Me.Close()
    End Sub
End Class
