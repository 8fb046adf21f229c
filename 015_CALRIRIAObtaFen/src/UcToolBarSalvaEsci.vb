' A toolbar control with save and exit buttons that passes each click to its host through the
' single RequestCommand event, tagged with exitbut_Click or savebut_Click. Setting SetLettura to
' True disables save for a read-only view, while exit stays usable.
Imports CALRIRIA.COSTANTI
Imports CALRIRIA.ENTITA.ENTITA.LOGIN
Imports CALRIRIA.UTILITY
Imports CALRIRIA.STRUTTURE

Public Class UcToolBarSalvaEsci
    ''' <summary>
    ''' Starts False, so save is enabled until SetLettura is assigned.
    ''' </summary>
    Private _InLettura As Boolean = False

    Public Event RequestCommand(ByVal sender As Object, ByVal sCommand As COSTANTI.Interfacce.ToolBar.Eventi, ByVal e As EventArgs)

    ''' <summary>
    ''' Write-only, so the host cannot read the read-only state back from the control.
    ''' </summary>
    Public WriteOnly Property SetLettura As Boolean
        Set(ByVal value As Boolean)
            _InLettura = value
            Select Case _InLettura
                Case True
                    Me.cmdSALVA.Enabled = False
                Case Else
                    Me.cmdSALVA.Enabled = True
            End Select
        End Set
    End Property
    Private Sub CMDeSCI_Click(sender As System.Object, e As System.EventArgs) Handles CMDeSCI.Click
        Try
            ' Exceptions thrown by host handlers are shown to the user here and never reach the caller.
            RaiseEvent RequestCommand(Me, COSTANTI.Interfacce.ToolBar.Eventi.exitbut_Click, New EventArgs)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Errore", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdSALVA_Click(sender As System.Object, e As System.EventArgs) Handles cmdSALVA.Click
        Try
            ' As with exit, an exception from the host's save handler is caught below and shown in
            ' an "Errore" message box.
            RaiseEvent RequestCommand(Me, COSTANTI.Interfacce.ToolBar.Eventi.savebut_Click, New EventArgs)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Errore", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub
End Class
