Namespace GestoreForm.Controlli
''' <summary>
''' Recursively walks a control and its children, disabling each RadioButton when the flag is True
''' and enabling it when False; children of a RadioButton are not visited.
''' </summary>
Public Class OptionBox
    Public Shared Sub PutOptionBox_RW(ByVal ctl As Control, ByVal flagLettura As Boolean)

        Dim opt As RadioButton = TryCast(ctl, RadioButton)
        If Not opt Is Nothing Then
            opt.Enabled = Not flagLettura
        Else
            If ctl.Controls.Count > 0 Then
                For x As Integer = 0 To ctl.Controls.Count - 1
                    PutOptionBox_RW(ctl.Controls(x), flagLettura)
                Next
            End If
        End If
    End Sub
End Class
End Namespace
