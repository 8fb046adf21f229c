Imports System.IO
Public Class XfrmInformazioni

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

    Private Sub XfrmInformazioni_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Imposta il titolo del modulo.
        Dim ApplicationTitle As String
        ' An empty assembly title falls back to the assembly name with its last dot-suffix
        ' removed, so a name such as "App.Core" would give "App".
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("Informazioni su {0}", ApplicationTitle)
        ' Inizializza tutti i valori textbox in modo dinamico.
        Me.lblVersione.Text = String.Format("Versione {0}", My.Application.Info.Version.ToString)

        Me.lblCopyright.Text = My.Application.Info.Copyright + " Editrice Esempio Srl - Citta"
    End Sub

    Private Sub RichEditControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MemoEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoEdit1.EditValueChanged

    End Sub
End Class
