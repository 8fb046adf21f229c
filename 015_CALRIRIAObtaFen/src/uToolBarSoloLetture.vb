' A navigation toolbar control turns each button click into one RequestCommand event that carries
' a ToolBar.Eventi code, so the host decides what first, previous, next, last, toggle and exit do.
' The host writes the record-count text back through SetRisultatoRecord.
Imports CALRIRIA.COSTANTI.Interfacce
Imports DevComponents.DotNetBar

Public Class uToolBarSoloLetture


    ''' <summary>
    ''' Write-only: the host pushes the text into the label as given, and nothing here reads it
    ''' back.
    ''' </summary>
    Public WriteOnly Property SetRisultatoRecord() As String
        Set(ByVal Value As String)
            Me.label_RecordCount.Text = Value
        End Set
    End Property

    Private Sub CMDFIRST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDFIRST.Click
        ' An exception thrown by any RequestCommand handler is caught and discarded here, so the
        ' click ends silently. Every button handler below does the same.
        Try
            RaiseEvent RequestCommand(Me, COSTANTI.Interfacce.ToolBar.Eventi.PRIMO_RECORD_TOOLBAR, New System.EventArgs())
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CMDPREV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDPREV.Click
        Try
            RaiseEvent RequestCommand(Me, COSTANTI.Interfacce.ToolBar.Eventi.RECORD_PRECEDENTE_TOOLBAR, New System.EventArgs())
        Catch ex As Exception
        End Try

    End Sub

    Private Sub CMDNEXT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDNEXT.Click
        Try
            RaiseEvent RequestCommand(Me, COSTANTI.Interfacce.ToolBar.Eventi.RECORD_SUCCESSIVO_TOOLBAR, New System.EventArgs())
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CMDLAST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDLAST.Click
        Try
            RaiseEvent RequestCommand(Me, COSTANTI.Interfacce.ToolBar.Eventi.ULTIMO_RECORD_TOOLBAR, New System.EventArgs())
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Cmdminimize_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmdminimize.Click
        Try
            ' The control keeps no minimized state of its own; each click only sends TOGGLE.
            RaiseEvent RequestCommand(Me, COSTANTI.Interfacce.ToolBar.Eventi.TOGGLE, New System.EventArgs())
        Catch ex As Exception

        End Try

    End Sub

    Private Sub CMDeSCI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDeSCI.Click
        Try
            RaiseEvent RequestCommand(Me, COSTANTI.Interfacce.ToolBar.Eventi.USCITA_TOOLBAR, New System.EventArgs())
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' All buttons share this one event, and handlers branch on sCommand. sender is always Me and e
    ''' is always a new empty EventArgs.
    ''' </summary>
    Public Event RequestCommand(ByVal sender As Object, ByVal sCommand As COSTANTI.Interfacce.ToolBar.Eventi, ByVal e As System.EventArgs)
End Class
