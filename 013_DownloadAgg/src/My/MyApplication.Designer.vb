Namespace My

    ' Start of the program: frmDownloadAgg is the main form.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DownloadAgg.frmDownloadAgg
        End Sub
    End Class
End Namespace
