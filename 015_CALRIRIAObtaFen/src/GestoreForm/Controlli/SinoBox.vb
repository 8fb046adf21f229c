Namespace GestoreForm.Controlli
''' <summary>
''' Same recursive walk as the radio-button helper but for CheckBox controls: Enabled becomes the
''' inverse of the flag, and children of a CheckBox are not visited.
''' </summary>
Public Class SinoBox
    Public Shared Sub PutcheckBox_RW(ByVal ctl As Control, ByVal flagLettura As Boolean)

        Dim chk As CheckBox = TryCast(ctl, CheckBox)
        If Not chk Is Nothing Then
            chk.Enabled = Not flagLettura
        Else
            If ctl.Controls.Count > 0 Then
                For x As Integer = 0 To ctl.Controls.Count - 1
                    PutcheckBox_RW(ctl.Controls(x), flagLettura)
                Next
            End If
        End If
    End Sub

End Class
End Namespace
