Imports System.IO
Imports Xunit
Imports CALRIRIA.BACKUP
Imports CALRIRIABACKUP.Tests.BackupJobTests

''' <summary>
''' Failures of the year rollover (FrmNuovoAnno) and of the backup (FrmBackup), called as the
''' main program calls them. The databases are named rollover_year (the rollover keeps the name before
''' the first underscore) and dropped at the end.
''' </summary>
Public Class BackupErroriTests

    Private ReadOnly m_Dir As String = Path.Combine(Path.GetTempPath(), "backup_errori_" & Guid.NewGuid().ToString("N"))

    ''' <summary>A backup folder that cannot be made (a file holds its name): the rollover reports the failure.</summary>
    <Fact>
    Public Sub PassaggioAnno_CartellaDiBackupImpossibile_EsitoNegativoConLErrore()
        File.WriteAllText(m_Dir, "")
        Try
            Dim b As New Backup()
            Dim err As String = ""
            Assert.False(b.EseguiPassaggioAnno(err, Path.Combine(m_Dir, "BackupDB") & Path.DirectorySeparatorChar, {"ADOZIONI"}))
            Assert.False(String.IsNullOrEmpty(err))
        Finally
            File.Delete(m_Dir)
        End Try
    End Sub

    ''' <summary>The same for the plain backup (FrmBackup).</summary>
    <Fact>
    Public Sub Backup_CartellaDiBackupImpossibile_EsitoNegativoConLErrore()
        File.WriteAllText(m_Dir, "")
        Try
            Dim b As New Backup()
            Dim err As String = ""
            Assert.False(b.EseguiBackup(Path.Combine(m_Dir, "BackupDB") & Path.DirectorySeparatorChar, err))
            Assert.False(String.IsNullOrEmpty(err))
        Finally
            File.Delete(m_Dir)
        End Try
    End Sub

    ''' <summary>
    ''' The clone cannot be restored (this year's database is already there): the rollover stops with
    ''' the error and the listed tables of this year's database keep their rows.
    ''' </summary>
    <Fact>
    Public Sub PassaggioAnno_RipristinoFallito_TabelleNonSvuotate()
        Dim vecchio As String = "rollover_" & (Now.Year - 1)
        Dim nuovo As String = "rollover_" & Now.Year
        Try
            Elimina(m_Dir, vecchio, nuovo)
            For Each db In {vecchio, nuovo}
                Esegui("master", "CREATE DATABASE [" & db & "]")
                Esegui(db, "CREATE TABLE Adozioni (IdAdozioni int IDENTITY(1,1), CodScuola varchar(20))")
                Esegui(db, "INSERT INTO Adozioni (CodScuola) VALUES ('S1')")
            Next

            Dim b As New Backup()
            Dim err As String = ""
            Assert.True(b.Connect(Server, vecchio, "sa", "sa", err), err)
            Assert.False(b.EseguiPassaggioAnno(err, m_Dir & "\", {"ADOZIONI"}))
            Assert.NotEqual("", err)
            Assert.Equal("1", Valore(nuovo, "SELECT COUNT(*) FROM Adozioni"))
        Finally
            Elimina(m_Dir, vecchio, nuovo)
        End Try
    End Sub

End Class
