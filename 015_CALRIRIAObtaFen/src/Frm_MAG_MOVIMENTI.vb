''' <summary>
''' Shows a grid of stock movements bound to the MAG_MOVIMENTI interface, with a toolbar that
''' creates new load or unload movements through modal dialogs. The grid is first filled in Shown,
''' and is refilled whenever a child dialog reports success. _InLoading is shared state that keeps
''' the resize handler idle until that first fill has finished. When the grid's Enabled state
''' changes, the handler resizes the grid and the side panel to fit.
''' </summary>
Public Class Frm_MAG_MOVIMENTI

    ''' <summary>
    ''' Stays True until the first grid load in Shown completes, so EnabledChanged raised during
    ''' setup does no resizing.
    ''' </summary>
    Dim _InLoading As Boolean = True
    ''' <summary>
    ''' Panel width in pixels; the grid width changes by 310 - 30 = 280 on each toggle.
    ''' </summary>
    Private _xlarghezzaPanel As Int32 = 310

    Private Sub Frm_MAG_MOVIMENTI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        utoolBar.SetInterfaccia = CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.MAG_MOVIMENTI
    End Sub

    Private Sub Frm_MAG_MOVIMENTI_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        CaricaDatiGriglia()
        _InLoading = False
    End Sub

    Private Sub utoolBar_RequestCommand(ByVal sender As Object, ByVal sCommand As CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi, ByVal e As System.EventArgs) Handles utoolBar.RequestCommand

        Select Case sCommand

            Case CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.NuovoInserimento
                Dim SceltaTipoMov As New FRM_SCELTA_TIPOMOV
                SceltaTipoMov.ShowDialog(Me)

                Select Case SceltaTipoMov._Interfaccia

                    Case CALRIRIA.COSTANTI.Interfacce.Magazzino.TipoOperazione.Inventario

                    Case CALRIRIA.COSTANTI.Interfacce.Magazzino.TipoOperazione.Carico
                        Dim f As New Frm_MAG_CARICO(-1, CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.NuovoInserimento)
                        f.ShowDialog(Me)
                        ' The grid is reloaded only when the dialog reports a saved result through
                        ' _Esito.
                        If f._Esito Then CaricaDatiGriglia()
                        f.Dispose()

                    Case CALRIRIA.COSTANTI.Interfacce.Magazzino.TipoOperazione.Scarico
                        Dim f As New FRM_MAG_SCARICO(-1, CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.NuovoInserimento)
                        f.ShowDialog(Me)
                        If f._Esito Then CaricaDatiGriglia()
                        f.Dispose()

                End Select
                SceltaTipoMov.Dispose()

            Case CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.Chiudi
                Me.Close()
                Me.Dispose()

            Case CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.Minimizza
                Me.WindowState = System.Windows.Forms.FormWindowState.Minimized

        End Select

    End Sub

    Private Sub CaricaDatiGriglia()
        ugriglia.SetInterfaccia(-1) = CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.MAG_MOVIMENTI
        System.Threading.Thread.Sleep(150)
    End Sub


    Private Sub ugriglia_EnabledChanged(sender As Object, e As EventArgs) Handles ugriglia.EnabledChanged
        If _InLoading Then Exit Sub
        Dim dSize As New Size
        dSize = Nothing

        ' Example: a grid 1000 wide shrinks to 720 while the panel is expanded and grows to 1280
        ' while it is collapsed.
        If panel_Atridati.Expanded Then
            dSize.Height = Me.ugriglia.Height
            dSize.Width = Me.ugriglia.Width - _xlarghezzaPanel + 30
            ugriglia.Size = dSize
        Else
            dSize.Height = Me.ugriglia.Height
            dSize.Width = Me.ugriglia.Width + _xlarghezzaPanel - 30
            ugriglia.Size = dSize
        End If
        ' The panel keeps its own width but takes the grid's current height.
        dSize.Width = panel_Atridati.Width
        dSize.Height = Me.ugriglia.Height
        panel_Atridati.Size = dSize
    End Sub

End Class
