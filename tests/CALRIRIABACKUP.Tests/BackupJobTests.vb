Imports System.Data.SqlClient
Imports System.IO
Imports Xunit
Imports CALRIRIA.BACKUP

''' <summary>
''' The backup jobs on the SQL Server stand-in (scripts/sqlserver-start.sh), called as the main
''' program calls them. Each test makes its own databases name_year (a name of its own, so that no
''' database of the program is touched) with the program's schema, and drops them at the end.
''' </summary>
Public Class BackupJobTests

    Friend Const Server As String = "127.0.0.1,1433"
    Private ReadOnly m_Nome As String = "bck" & Guid.NewGuid().ToString("N").Substring(0, 10)
    ' Named as the program names its backup folder (StartupPath & "\BackupDB\"): MONO_IOMAP and the
    ' stand-in take the backslashes as separators.
    Private ReadOnly m_Dir As String = Path.Combine(Path.GetTempPath(), "bck_" & Guid.NewGuid().ToString("N")) & "\"

    <Fact>
    Public Sub BackupWritesAFileThatRestores()
        ' As at login and from the menu: connected to this year's database, the only one there.
        Dim db As String = m_Nome & "_" & Now.Year
        Try
            CreaDatabase(db)
            Esegui(db, "INSERT INTO Versione (VersionePrg) VALUES ('9.9.9')")

            Dim b As New Backup()
            Dim err As String = ""
            Assert.True(b.Connect(Server, db, "sa", "sa", err), err)
            Assert.True(b.EseguiBackup(m_Dir, err), err)

            Dim bak As String = Directory.GetFiles(m_Dir, "BCK_" & db & "_*.bak").Single()
            Assert.True(File.Exists(bak.Replace(".bak", ".zip")))
            Esegui("master", "RESTORE DATABASE [" & m_Nome & "_copia] FROM DISK = '" & bak & "' WITH MOVE '" & db & "' TO '/tmp/" & m_Nome & ".mdf', MOVE '" & db & "_log' TO '/tmp/" & m_Nome & ".ldf'")
            Assert.Equal("9.9.9", Valore(m_Nome & "_copia", "SELECT VersionePrg FROM Versione"))
        Finally
            Elimina(m_Dir, db, m_Nome & "_copia")
        End Try
    End Sub

    <Fact>
    Public Sub PassaggioAnnoMakesTheNewYearWithTheListedTablesCleared()
        ' As at login when this year's database is missing: connected to last year's, with the
        ' tables the program lists.
        Dim vecchio As String = m_Nome & "_" & (Now.Year - 1)
        Dim nuovo As String = m_Nome & "_" & Now.Year
        Try
            CreaDatabase(vecchio)
            Esegui(vecchio, "INSERT INTO Adozioni (CodScuola) VALUES ('S1'); INSERT INTO Adozioni (CodScuola) VALUES ('S2'); " &
                            "INSERT INTO MappaScuola (CodScuola) VALUES ('S1'); INSERT INTO Protocollo (NumProtocollo) VALUES (7); " &
                            "INSERT INTO Versione (VersionePrg) VALUES ('9.9.9'); CREATE TABLE [1_ADOZIONI] (CodScuola varchar(20))")

            Dim b As New Backup()
            Dim err As String = ""
            Assert.True(b.Connect(Server, vecchio, "sa", "sa", err), err)
            Assert.True(b.EseguiPassaggioAnno(err, m_Dir, {"1_ADOZIONI", "ADOZIONI", "MAPPASCUOLA", "PROTOCOLLO"}), err)

            Assert.Single(Directory.GetFiles(m_Dir, "BCK_" & vecchio & "_*.bak"))
            Assert.Equal("0 0 0 9.9.9", Valore(nuovo, "SELECT CONCAT((SELECT COUNT(*) FROM Adozioni), ' ', (SELECT COUNT(*) FROM MappaScuola), ' ', (SELECT COUNT(*) FROM Protocollo), ' ', (SELECT VersionePrg FROM Versione))"))
            ' 1_ADOZIONI is dropped, not emptied.
            Assert.Equal("", Valore(nuovo, "SELECT OBJECT_ID(N'1_ADOZIONI')"))
            ' The identity counts again from 1; last year's rows stay where they were.
            Esegui(nuovo, "INSERT INTO Adozioni (CodScuola) VALUES ('S3')")
            Assert.Equal("1", Valore(nuovo, "SELECT IdAdozioni FROM Adozioni"))
            Assert.Equal("2 1", Valore(vecchio, "SELECT CONCAT((SELECT COUNT(*) FROM Adozioni), ' ', (SELECT COUNT(*) FROM sys.tables WHERE name = '1_ADOZIONI'))"))
        Finally
            Elimina(m_Dir, vecchio, nuovo)
        End Try
    End Sub

    ''' <summary>A database made as the program makes it: CREATE DATABASE, then its SQL scripts.</summary>
    Private Sub CreaDatabase(db As String)
        Esegui("master", "CREATE DATABASE [" & db & "]")
        Dim dirScript As String = Path.GetDirectoryName(GetType(BackupJobTests).Assembly.Location)
        Esegui(db, File.ReadAllText(Path.Combine(dirScript, "SQL_SCRIPT1.txt")))
        Esegui(db, File.ReadAllText(Path.Combine(dirScript, "SQL_SCRIPT2.txt")))
    End Sub

    Friend Shared Sub Esegui(db As String, sql As String)
        Using cn As New SqlConnection(Connessione(db)), cmd As New SqlCommand(sql, cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Friend Shared Function Valore(db As String, sql As String) As String
        Using cn As New SqlConnection(Connessione(db)), cmd As New SqlCommand(sql, cn)
            cn.Open()
            Return Convert.ToString(cmd.ExecuteScalar())
        End Using
    End Function

    ''' <summary>Drops the databases and removes the test's folder.</summary>
    Friend Shared Sub Elimina(dir As String, ParamArray dbs As String())
        SqlConnection.ClearAllPools()
        For Each db In dbs
            Esegui("master", "IF DB_ID(N'" & db & "') IS NOT NULL DROP DATABASE [" & db & "]")
        Next
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
    End Sub

    Friend Shared Function Connessione(db As String) As String
        Return "Data Source=" & Server & ";Initial Catalog=" & db & ";User ID=sa;Password=sa"
    End Function

End Class
