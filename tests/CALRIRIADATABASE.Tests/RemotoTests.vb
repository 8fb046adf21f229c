Imports System.Data.SqlClient
Imports System.IO
Imports CALRIRIA.DATABASE

''' <summary>
''' The remote (GALTADEX_OVH) query classes on the SQL Server stand-in. The program names the remote
''' database after the year (GaltadexServer and the year, for a past year), so these tests take a
''' year of their own, 1905, and make GaltadexServer1905 with the stand-in's remote schema.
''' </summary>
Public Class RemotoTests
    Private Const Anno As Integer = 1905
    Private Const Remoto As String = "GaltadexServer1905"

    ''' <summary>
    ''' Matches the remote read methods, which return a table and report failure through a ByRef
    ''' string, so the loop below can call each one the same way.
    ''' </summary>
    Private Delegate Function Lettura(ByRef iErr As String) As DataTable

    ''' <summary>
    ''' Drops and recreates the remote database, switches the connection to it, then runs the remote
    ''' schema script on it.
    ''' </summary>
    Private Shared Sub PreparaRemoto()
        Using c As New SqlConnection(Database.Server & "master")
            c.Open()
            Dim cmd As New SqlCommand("IF DB_ID(N'" & Remoto & "') IS NOT NULL DROP DATABASE [" & Remoto & "]", c)
            cmd.ExecuteNonQuery()
            cmd.CommandText = "CREATE DATABASE [" & Remoto & "]"
            cmd.ExecuteNonQuery()
        End Using
        Usa(Remoto)
        ' Climbs four folders up from the test assembly to find the stubs/SqlServer/schema script.
        Dim radice As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(RemotoTests).Assembly.Location), "..", "..", "..", ".."))
        Esegui(File.ReadAllText(Path.Combine(radice, "stubs", "SqlServer", "schema", "dbServiziEditoriali.sql")))
    End Sub

    ''' <summary>Publisher 10 has three adoptions at school A, 20 one at B, 30 two at C.</summary>
    Private Shared Sub Statistiche()
        PreparaRemoto()
        Esegui("INSERT INTO Editori (CODED, RAGGEDI) VALUES (10, 0), (20, 0), (30, 0)")
        ' Each row is one adoption. Publisher 10 has I1 to I3 at school A, 20 has I4 at B, and 30
        ' has I5 and I6 at C: six in total.
        Esegui("INSERT INTO GALTADEX_CNF_STATISTICHE_ADOZIONALI (CodIsbn, idprovincia, coded, codscuola, euro, Alunni, scuolesu, scuoleMM, ScuoleEE, AliquotaIva) VALUES " &
               "('I1', 58, 10, 'RMIC80000A', 10, 20, 0, 1, 0, '4'), ('I2', 58, 10, 'RMIC80000A', 10, 20, 0, 1, 0, '4'), ('I3', 58, 10, 'RMIC80000A', 10, 20, 0, 1, 0, '4'), " &
               "('I4', 58, 20, 'RMIC80000B', 10, 20, 0, 1, 0, '4'), ('I5', 58, 30, 'RMIC80000C', 10, 20, 0, 1, 0, '4'), ('I6', 58, 30, 'RMIC80000C', 10, 20, 0, 1, 0, '4')")
    End Sub

    ''' <summary>The agency view's adoptions: the agency's (its publishers) and the others'.</summary>
    Private Shared Function AgenziaEAltri(ByVal iCodEd As String) As Integer()
        ' Splits the adoption count into the selected publishers' share (AGENZIA) and the rest
        ' (ALTRI).
        Dim err As String = ""
        Dim dt As DataTable = New Query.GALTADEX_OVH.Adozioni().GetStatisticheAdozionali_NEW("", Nothing, iCodEd, Anno, "", "", False, "", "AGENZIA", err)
        Assert.True(dt IsNot Nothing, err)
        Return {CInt(dt.Compute("Sum(conta)", "Coded='AGENZIA'")), CInt(dt.Compute("Sum(conta)", "Coded='ALTRI'"))}
    End Function

    <Fact>
    Public Sub AgencyStatistics_OthersAreThePublishersNotSelected()
        Statistiche()
        ' With "20" the agency has 1 (I4) and the others 5 (three from 10, two from 30). With
        ' "10,20" it is 4 and 2.
        Assert.Equal(New Integer() {1, 5}, AgenziaEAltri("20"))
        Assert.Equal(New Integer() {4, 2}, AgenziaEAltri("10,20"))
    End Sub

    <Fact>
    Public Sub Statistics_ForSeveralZoneCodes_Load()
        Statistiche()
        Dim err As String = ""
        ' Each zone code joins a publisher code and a school code. '10RMIC80000A' matches 3
        ' adoptions and '30RMIC80000C' matches 2, so the total is 5, and publisher 20's adoption
        ' at B is excluded.
        Dim dt As DataTable = New Query.GALTADEX_OVH.Adozioni().GetStatisticheAdozionali_NEW("", Nothing, "", Anno, "", "'10RMIC80000A','30RMIC80000C'", False, "", "", err)
        Assert.True(dt IsNot Nothing, err)
        Assert.Equal(5, CInt(dt.Compute("Sum(conta)", "")))
    End Sub

    <Fact>
    Public Sub SitesToImport_PollingStationFlag_ReadsAsNumber()
        PreparaRemoto()
        ' The flag is stored as 'S' and 'N'. The import read must turn them into 1 and 0.
        Esegui("INSERT INTO SediScolastiche (CodSede, NomeSede, IdComune, IdProvincia, SeggioElettorale) VALUES ('RMIC80000A', 'IC UNO', 1, 58, 'S'), ('RMIC80000B', 'IC DUE', 1, 58, 'N')")
        Dim sede As New Mapping.OVH.ServiziEditoriali.SediScolastiche()
        ' Only province 58 is requested, and both sites are in it.
        sede.IdProvincia = 58
        Dim err As String = ""
        Dim dt As DataTable = New Query.GALTADEX_OVH.SediScolastiche().GetSediScolastichetoImport(sede, Anno, False, err)
        Assert.True(dt IsNot Nothing, err)
        Assert.Equal(1, CInt(dt.Select("CodSede='RMIC80000A'")(0)("SeggioElettorale")))
        Assert.Equal(0, CInt(dt.Select("CodSede='RMIC80000B'")(0)("SeggioElettorale")))
    End Sub

    <Fact>
    Public Sub ZoneAgentRow_Inserted_IsReadBack()
        PreparaRemoto()
        Dim z As New Mapping.OVH.GALTADEX.TBL.TBL_ZONA_AGENTE()
        z.Idagenzia = 5 : z.CodMeccanografico = "RMIC80000A" : z.IdSubAgente = 3 : z.CodEditore = "7"
        Dim err As String = ""
        ' Insert and read use the same object, so the read filters on the values just written.
        Assert.True(z._inserisci(z, Anno, False, err), err)
        Dim dt As DataTable = z._GetRecord(z, Anno, False, err)
        Assert.True(dt IsNot Nothing, err)
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("RMIC80000A", dt.Rows(0)("CodMeccanografico").ToString())
        Assert.Equal("7", dt.Rows(0)("CodEditore").ToString())
    End Sub

    <Fact>
    Public Sub RemoteReads_WhenTheServerCannotBeReached_ReportIt()
        ' The server is saved and put back in Finally, so later remote tests still reach the real
        ' one.
        Dim server As String = Query.Application.Dbbind.ServerOVH
        Query.Application.Dbbind.ServerOVH = "127.0.0.1,1" ' nothing listens there
        Try
            ' Each entry builds its query class and calls one remote read, passing the year and
            ' False.
            Dim letture As Lettura() = {
                Function(ByRef e As String) New Query.GALTADEX_OVH.Adozioni().GetDettaglioStatisticheAdozionali(0, "", "", Now.Year, False, e),
                Function(ByRef e As String) New Query.GALTADEX_OVH.Adozioni().GetSoci(1, Now.Year, False, e),
                Function(ByRef e As String) New Query.GALTADEX_OVH.Editori().GetEditori(Now.Year, False, e),
                Function(ByRef e As String) New Query.GALTADEX_OVH.ExpAdozioni().GetAdozioniDaImportare(1, Now.Year, False, e),
                Function(ByRef e As String) New Query.GALTADEX_OVH.ModuliAgenzia().GetModuliAgenzia(1, Now.Year, False, e),
                Function(ByRef e As String) New Query.GALTADEX_OVH.RaggDistrProm().GetRaggDistrProm(Now.Year, False, e),
                Function(ByRef e As String) New Query.GALTADEX_OVH.GALTADEX.DIZ.GALTADEX_DIZ_ENASARCO().GetRecord(Now.Year, False, e),
                Function(ByRef e As String) New Query.GALTADEX_OVH.AgenzieAlnerel().GetAgenzie(Now.Year, False, e),
                Function(ByRef e As String) New Query.GALTADEX_OVH.AgenzieAlnerel().GetRecordById(1, Now.Year, False, e),
                Function(ByRef e As String) New Query.GALTADEX_OVH.AgenzieProvince().GetElencoTipoScuola(1, Now.Year, False, e),
                Function(ByRef e As String) New Query.GALTADEX_OVH.AgenzieProvince().GetElencoTipoScuolaCompleto(1, Now.Year, False, e),
                Function(ByRef e As String) New Query.GALTADEX_OVH.SocioAgenzia().GetSoci(1, Now.Year, False, e)}
            For i As Integer = 0 To letture.Length - 1
                ' err is reset before each read, so an earlier read's message cannot satisfy the
                ' check.
                Dim err As String = ""
                ' An unreachable server must give Nothing plus a non-empty message, not an
                ' exception.
                Assert.Null(letture(i)(err))
                Assert.True(err.Length > 0, "read " & i & " returned no error")
            Next
        Finally
            Query.Application.Dbbind.ServerOVH = server
        End Try
    End Sub

End Class
