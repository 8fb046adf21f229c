' Sets Visible on every Button found under a control by walking its child tree recursively. A
' Button's own children are not searched.
Namespace GestoreForm.Controlli
Public Class Bottoni
    Public Shared Sub PutButtonVisibile(Ctl As Control, flagVisibili As Boolean)
        Dim tx As Button
        tx = TryCast(Ctl, Button)
        '-------------------------------------------------------------   
        If Not tx Is Nothing Then
            tx.Visible = flagVisibili
        Else
            If Ctl.Controls.Count > 0 Then
                For x As Integer = 0 To Ctl.Controls.Count - 1
                    PutButtonVisibile(Ctl.Controls(x), flagVisibili)
                Next
            End If
        End If
    End Sub
End Class
End Namespace
