Imports System.Data.SqlClient

''' <summary>
''' One SQL Server connection for the backup dialogs: Connect checks the server and keeps the
''' connection data; ExecQuery runs a statement and fills a table of a DataSet. Databases are named
''' per year ("Dati_2023"): ExecQuery runs in the database of the year it is given, which is the
''' connected one for the year of its name; where the server has no database for that year, it runs
''' on master (BACKUP and RESTORE name their database themselves; a table is not found there).
''' </summary>
Public Class SqlManage

    Private m_sConnectionString As String = String.Empty
    Private m_sDatabase As String = String.Empty
    Private m_bIsConnect As Boolean = False

    Public ReadOnly Property IsConnect() As Boolean
        Get
            Return m_bIsConnect
        End Get
    End Property

    Public ReadOnly Property Database() As String
        Get
            Return m_sDatabase
        End Get
    End Property

    Public Function Connect(sServer As String, sDatabase As String, sUsername As String, sPassword As String, ByRef sErr As String) As Boolean
        Dim csb As New SqlConnectionStringBuilder()
        csb.DataSource = sServer
        csb.InitialCatalog = sDatabase
        csb.UserID = sUsername
        csb.Password = sPassword
        csb.ConnectTimeout = 15
        m_bIsConnect = False
        Try
            Using cn As New SqlConnection(csb.ConnectionString)
                cn.Open()
            End Using
        Catch ex As Exception
            sErr = ex.Message
            Return False
        End Try
        m_sConnectionString = csb.ConnectionString
        m_sDatabase = sDatabase
        m_bIsConnect = True
        sErr = ""
        Return True
    End Function

    Public Function ExecQuery(sSql As String, ByRef objDs As DataSet, sTable As String, iAnno As Integer, ByRef sErr As String) As Boolean
        If Not m_bIsConnect Then
            sErr = "Connessione al database non effettuata."
            Return False
        End If
        Dim csb As New SqlConnectionStringBuilder(m_sConnectionString)
        If m_sDatabase.Contains("_") Then csb.InitialCatalog = m_sDatabase.Split("_"c)(0) & "_" & iAnno.ToString("0000")
        Try
            Using cn As New SqlConnection(csb.ConnectionString)
                Try
                    cn.Open()
                Catch ex As SqlException When ex.Number = 4060
                    csb.InitialCatalog = "master"
                    cn.ConnectionString = csb.ConnectionString
                    cn.Open()
                End Try
                Using cmd As New SqlCommand(sSql, cn)
                    ' BACKUP and RESTORE take as long as the database needs.
                    cmd.CommandTimeout = 0
                    Using da As New SqlDataAdapter(cmd)
                        da.Fill(objDs, sTable)
                    End Using
                End Using
            End Using
        Catch ex As Exception
            sErr = ex.Message
            Return False
        End Try
        sErr = ""
        Return True
    End Function

End Class
