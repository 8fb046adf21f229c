Namespace GestoreForm.Controlli
''' <summary>
''' Recursively walks a control and its children, setting ReadOnly on each NumericUpDown found to
''' the flag; children of a NumericUpDown are not visited.
''' </summary>
Public Class CtrlNumerici
    Public Shared Sub PutCtrlBox_RW(ByVal ctl As Control, ByVal flagLettura As Boolean)

        Dim txt As NumericUpDown = TryCast(ctl, NumericUpDown)
        If Not txt Is Nothing Then
            txt.ReadOnly = flagLettura
        Else
            If ctl.Controls.Count > 0 Then
                For x As Integer = 0 To ctl.Controls.Count - 1
                    PutCtrlBox_RW(ctl.Controls(x), flagLettura)
                Next
            End If
        End If
    End Sub
End Class
End Namespace
