Imports DevComponents.Editors
Namespace GestoreForm.Controlli
Public Class CampiInteri
    ''' <summary>
    ''' Walks the tree and sets every IntegerInput below Ctl.
    ''' </summary>
    Public Shared Sub PutTextBox_RW(ByRef Ctl As Control, FlagLettura As Boolean)
        Dim txb As IntegerInput

        txb = TryCast(Ctl, IntegerInput)
        '------------------------------------------------------------------------
        If Not txb Is Nothing Then
            txb.Enabled = Not FlagLettura


            ' The outcome comes from this branch: False leaves it enabled with black text, True
            ' disables it with navy text.
            If FlagLettura = False Then
                txb.ForeColor = Color.Black
                txb.Enabled = True
            Else
                txb.ForeColor = Color.Navy
                txb.Enabled = False
            End If

        Else
            If Ctl.Controls.Count > 0 Then
                For x As Integer = 0 To Ctl.Controls.Count - 1
                    PutTextBox_RW(Ctl.Controls(x), FlagLettura)
                Next
            End If
        End If

    End Sub


End Class
End Namespace
