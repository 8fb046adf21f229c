Namespace My

    ' Start of the program: FrmDownload is the main form.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Calriria.FrmDownload
        End Sub
    End Class
End Namespace
