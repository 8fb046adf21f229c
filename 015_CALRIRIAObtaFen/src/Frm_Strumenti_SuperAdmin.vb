' Password prompt whose outcome callers read from _ESITO after the form closes; Option Compare
' Text makes the password check ignore letter case.
Option Compare Text

Public Class Frm_Strumenti_SuperAdmin
    ''' <summary>
    ''' True only after OK with the matching password; Esci and a wrong password set it to False.
    ''' </summary>
    Public _ESITO As Boolean

    Private Sub cmdEsci_Click(sender As System.Object, e As System.EventArgs) Handles cmdEsci.Click
        _ESITO = False
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub TxtPassword_TextChanged(sender As Object, e As EventArgs) Handles TxtPassword.TextChanged
        ' OK, disabled in the designer, is enabled once a password has been typed.
        cmdOK.Enabled = TxtPassword.Text.Length > 0
    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        If TxtPassword.Text = "NimdA1" Then
            _ESITO = True
        Else
            ' The form closes after a wrong password too, so retrying means reopening it.
            MessageBox.Show("ACCESSO NEGATO", "ACCESSO NEGATO", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            _ESITO = False
        End If
        Me.Close()
        Me.Dispose()
    End Sub

End Class
