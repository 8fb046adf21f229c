' Shows modal message dialogs through FrmMessageBox. The three helpers differ only in the style
' key they pass: alert, yes/no question or information. Each returns the DialogResult from
' ShowDialog, and the Using block disposes the form as the call returns.
Imports CALRIRIA.UTILITY

Module CalririaMessageBox

    Public Function ShowAllarme(ByVal sTitolo As String, ByVal sMessage As String) As DialogResult

        Using dxMessaggio As New FrmMessageBox(sTitolo, sMessage, "ALERT_BOX")
                Return dxMessaggio.ShowDialog()
        End Using

    End Function

    Public Function ShowDomanda(ByVal sTitolo As String, ByVal sMessage As String) As DialogResult


        Using dxMessaggio As New FrmMessageBox(sTitolo, sMessage, "QUESTION_BOX_YESNO")
                Return dxMessaggio.ShowDialog()
        End Using
    End Function

    Public Function ShowInformazione(ByVal sTitolo As String, ByVal sMessage As String) As DialogResult


        Using dxMessaggio As New FrmMessageBox(sTitolo, sMessage, "INFORMATION_BOX")
                Return dxMessaggio.ShowDialog()
        End Using

    End Function


End Module
