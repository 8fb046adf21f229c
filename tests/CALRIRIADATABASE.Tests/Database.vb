Imports System.Data.SqlClient
Imports System.IO
Imports CALRIRIA.DATABASE

''' <summary>
''' A fresh local database on the SQL Server stand-in (scripts/sqlserver-start.sh), made as the
''' program makes it: the schema script run through 005's EseguiComando.
''' </summary>
Friend Module Database
    Friend Const Server As String = "Data Source=127.0.0.1,1433;User ID=sa;Password=sa;Initial Catalog="

    Friend Sub Prepara(ByVal iNome As String)
        Using c As New SqlConnection(Server & "master")
            c.Open()
            Dim cmd As New SqlCommand("IF DB_ID(N'" & iNome & "') IS NOT NULL DROP DATABASE [" & iNome & "]", c)
            cmd.ExecuteNonQuery()
            cmd.CommandText = "CREATE DATABASE [" & iNome & "]"
            cmd.ExecuteNonQuery()
        End Using
        Usa(iNome)
        Dim err As String = ""
        Dim script As String = File.ReadAllText(Path.Combine(Path.GetDirectoryName(GetType(Database).Assembly.Location), "SQL_SCRIPT1.txt"))
        Assert.True(New Query.Application.EseguiComando().EseguiScript(script, err), err)
    End Sub

    ''' <summary>Runs a script on the database in use.</summary>
    Friend Sub Esegui(ByVal iSql As String)
        Dim err As String = ""
        Assert.True(New Query.Application.EseguiComando().EseguiScript(iSql, err), err)
    End Sub

    ''' <summary>Reads a query's rows from the database in use.</summary>
    Friend Function Leggi(ByVal iSql As String) As DataTable
        Dim err As String = ""
        Dim dt As DataTable = Query.Application.Dbbind.PopolaDATI(iSql, err)
        Assert.True(dt IsNot Nothing, err)
        Return dt
    End Function

    Friend Sub Usa(ByVal iNome As String)
        PublicVariabili.Connessione._StringheDiConnessione.StringaDati = Server & iNome
    End Sub
End Module
