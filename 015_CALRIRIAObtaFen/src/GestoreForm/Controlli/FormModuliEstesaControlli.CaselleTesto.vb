' Holds three recursive walkers that act on every TextBox they reach in a control tree: one
' recolors for an enabled or disabled look, one clears text and sets ReadOnly, and one sets
' ReadOnly with a matching text color. Each recurses only into controls that are not TextBoxes, so
' TextBoxes nested in containers at any depth are covered.
Namespace GestoreForm.Controlli
Public Class CaselleTesto
    
    ''' <summary>
    ''' Setta il colore Abilita e disabilita
    ''' </summary>
    ''' <param name="Ctl"></param>
    ''' <param name="FlagAbilitato"></param>
    ''' <remarks></remarks>
    Public Shared Sub CambiaColore(Ctl As Control, FlagAbilitato As Boolean)
        ' True gives a white background with black text, and False gives light yellow with navy
        ' text. Only colors change here; Enabled and ReadOnly are left as they are.
        Dim tx As TextBox
        tx = TryCast(Ctl, TextBox)
        '-------------------------------------------------------------
        If Not tx Is Nothing Then
            If (FlagAbilitato = True) Then
                tx.BackColor = Color.White
                tx.ForeColor = Color.Black
            Else
                tx.BackColor = Color.LightYellow
                tx.ForeColor = Color.Navy
            End If
        Else
            If Ctl.Controls.Count > 0 Then
                For x As Integer = 0 To Ctl.Controls.Count - 1
                    CambiaColore(Ctl.Controls(x), FlagAbilitato)
                Next
            End If
        End If
    End Sub

    Public Shared Sub ClearTextBox(Ctl As Control, FlagLettura As Boolean)
        Dim txb As TextBox

        txb = TryCast(Ctl, TextBox)
        '------------------------------------------------------------------------
        If Not txb Is Nothing Then
            ' Text is emptied whatever the flag is; FlagLettura then only decides ReadOnly.
            txb.Text = String.Empty
            If FlagLettura = True Then
                txb.ReadOnly = True
            Else
                txb.ReadOnly = False
            End If

        Else

            If Ctl.Controls.Count > 0 Then
                For x As Integer = 0 To Ctl.Controls.Count - 1
                    ClearTextBox(Ctl.Controls(x), FlagLettura)
                Next
            End If
        End If


    End Sub

    Public Shared Sub PutTextBox_RW(ByRef Ctl As Control, FlagLettura As Boolean)
        Dim txb As TextBox

        txb = TryCast(Ctl, TextBox)
        '------------------------------------------------------------------------
        If Not txb Is Nothing Then
            ' ReadOnly is set here and again in the branch below, which also picks navy text for
            ' read-only and black otherwise.
            txb.ReadOnly = FlagLettura


            If FlagLettura = True Then
                txb.ForeColor = Color.Navy
                txb.ReadOnly = True
            Else
                txb.ForeColor = Color.Black
                txb.ReadOnly = False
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
