Imports Xunit
Imports CALRIRIA.BACKUP

' The parts of the backup that need no SQL Server.
Public Class BackupTests

    <Fact>
    Public Sub RestoreWithoutFileNameStopsBeforeTheServer()
        Dim b As New Backup()
        Dim err As String = ""
        Assert.False(b.RunRestoreDati("", err))
        Assert.Equal("Nessun file di backup specificato. Impossibile procedere con il restore.", err)
    End Sub

    <Fact>
    Public Sub BackupThatFailsReportsItsError()
        ' The backup dialog runs its worker, sees the failure and closes; the caller gets the error.
        Dim b As New Backup()
        Dim err As String = ""
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "bck_" & Guid.NewGuid().ToString("N")) & IO.Path.DirectorySeparatorChar
        Try
            Assert.False(b.EseguiBackup(dir, err))
            Assert.NotEqual("", err)
            Assert.True(IO.Directory.Exists(dir))
        Finally
            If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
        End Try
    End Sub

End Class
