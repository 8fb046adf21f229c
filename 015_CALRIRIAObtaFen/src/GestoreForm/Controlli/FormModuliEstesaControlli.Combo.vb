' Holds two recursive walkers that act on every ComboBox under a control: one empties the item
' list, the other switches Enabled.
Namespace GestoreForm.Controlli
Public Class Combo
    Public Shared Sub ClearComboBox(Ctl As Control, FlagLettura As Boolean)
        Dim cmb As ComboBox
        cmb = TryCast(Ctl, ComboBox)
        '------------------------------------------------------------------------
        If Not cmb Is Nothing Then
            cmb.Items.Clear()
            ' After clearing, True disables the box. False only sets a white background and does
            ' not touch Enabled, so a box disabled by an earlier call stays disabled.
            If FlagLettura = True Then
                cmb.Enabled = False
            Else
                cmb.BackColor = Color.White
            End If
        Else
            If Ctl.Controls.Count > 0 Then
                For x As Integer = 0 To Ctl.Controls.Count - 1
                    ClearComboBox(Ctl.Controls(x), FlagLettura)
                Next
            End If
        End If

    End Sub

    Public Shared Sub PutTextBox_RW(ByRef Ctl As Control, FlagLettura As Boolean)
        Dim cmb As ComboBox
        cmb = TryCast(Ctl, ComboBox)
        '------------------------------------------------------------------------
        If Not cmb Is Nothing Then
            ' Enabled is the inverse of FlagLettura; colors are not touched here.
            cmb.Enabled = Not FlagLettura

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
