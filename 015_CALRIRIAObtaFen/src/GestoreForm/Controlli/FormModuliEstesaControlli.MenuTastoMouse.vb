' Enables or disables every item of a ContextMenuStrip in one pass, using the same flag for all.
Imports System.Windows.Forms
Namespace GestoreForm.Controlli
Public Class MenuTastoMouse
    Public Shared Sub PutItem_AllEnable_Able(Ctl As ContextMenuStrip, isEnable As Boolean)
        For x As Integer = 0 To Ctl.Items.Count - 1
            Ctl.Items(x).Enabled = isEnable
        Next
    End Sub
End Class
End Namespace
