Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports CALRIRIA.STRUTTURE

''' <summary>
''' What the 015 job tests share: a fresh data database on the SQL Server stand-in
''' (scripts/sqlserver-start.sh) made with the program's own schema scripts, and the session the
''' splash leaves behind a login (the jobs lie behind the licence check, so the tests open their forms
''' directly). The program's modules are Friend: their fields are set by reflection.
''' </summary>
Friend Module Sessione
    ''' <summary>The stand-in's address; SQLSERVER_STUB_PORT (as for scripts/sqlserver-start.sh) moves it.</summary>
    Friend ReadOnly Istanza As String = "127.0.0.1," & If(Environment.GetEnvironmentVariable("SQLSERVER_STUB_PORT"), "1433")
    Friend ReadOnly Server As String = "Data Source=" & Istanza & ";User ID=sa;Password=sa;Initial Catalog="
    Friend ReadOnly Programma As Assembly = GetType(CALRIRIA.ObtaFen.MdiForm).Assembly
    Friend ReadOnly Cartella As String = Path.GetDirectoryName(GetType(Sessione).Assembly.Location)

    ''' <summary>
    ''' A new database iNome (dropped first when it is there) with SQL_SCRIPT1/2 run through 005's
    ''' EseguiComando, as the splash runs them; then the connection strings, the year, the agency and the
    ''' administrator logged in, and the program's folders under the test's output folder.
    ''' </summary>
    Friend Sub Prepara(ByVal iNome As String, Optional ByVal iAnno As Integer = 0, Optional ByVal iIdAgenzia As Integer = 1, Optional ByVal iProvincia As String = "RM")
        If iAnno = 0 Then iAnno = Now.Year
        CALRIRIA.DATABASE.Query.Application.Dbbind.ServerOVH = Istanza
        Imposta("OVHServer", "istanzaOVH", Istanza)
        Esegui("master", "IF DB_ID(N'" & iNome & "') IS NOT NULL DROP DATABASE [" & iNome & "]")
        Esegui("master", "CREATE DATABASE [" & iNome & "]")

        Dim conn As New XmlConfig.ConnectionString With {.StringaDati = Server & iNome, .StringaLicenze = Server & "dbObtaFenLicenza"}
        Dim campo As FieldInfo = Programma.GetType("CALRIRIA.ObtaFen.ModuloConnessioni").GetField("ConnectionToDB")
        campo.SetValue(Nothing, conn)
        Dim err As String = ""
        Assert.True(CALRIRIA.DATABASE.PublicVariabili.Connessione.Test(conn, False, True, err), err)
        For Each script As String In {"SQL_SCRIPT1.txt", "SQL_SCRIPT2.txt"}
            Assert.True(New CALRIRIA.DATABASE.Query.Application.EseguiComando().EseguiScript(System.IO.File.ReadAllText(Path.Combine(Cartella, script)), err), err)
        Next

        XmlConfig.ConnectionString.AnnoSocialeGlobale = iAnno
        Dim azienda As New CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria() With {
            .AnnoSociale = iAnno.ToString, .Idagenzia = iIdAgenzia, .Provincia = iProvincia, .RagSoc = "Agenzia di prova", .GestioneAgenti = 0}
        Programma.GetType("CALRIRIA.ObtaFen.InfoAzienda").GetField("_DatiAziendali").SetValue(Nothing, azienda)
        InfoAzienda.Azienda.IdAgenzia = iIdAgenzia
        InfoAzienda.Azienda.Provincia = iProvincia
        Utente.UtenteConnesso.IdLogin = 1
        Utente.UtenteConnesso.Denominazione = azienda.RagSoc
        Utente.UtenteConnesso.isSubAgente = False
        Utente.UtenteConnesso.Ruolo = "Amministratore"
        Utente.UtenteConnesso.NomePc = Environment.MachineName
        Utente.UtenteConnesso.Moduli = New List(Of CALRIRIA.ENTITA.LIC.MODULI_AGENZIA_LICENZIATARIA)

        For Each d As String In {"XSDDirectory", "XMLDirectory", "ReportDirectory"}
            Imposta("ModuloDirectory", d, Path.Combine(Cartella, d.Replace("Directory", "").Replace("Report", "REPORT")))
        Next
        Imposta("ModuloDirectory", "ApplicationDirectory", Cartella & Path.DirectorySeparatorChar)
        Imposta("ModuloDirectory", "PathFileTemp", Path.Combine(Cartella, "tmpProj") & Path.DirectorySeparatorChar)
        Imposta("ModuloDirectory", "BackupDirectory", Path.Combine(Cartella, "BackupDB") & Path.DirectorySeparatorChar)
    End Sub

    ''' <summary>Runs a statement on database iDb; parameters as name, value pairs.</summary>
    Friend Function Esegui(ByVal iDb As String, ByVal iSql As String, ByVal ParamArray iParametri() As Object) As Integer
        Using c As New SqlConnection(Server & iDb)
            c.Open()
            Return Comando(c, iSql, iParametri).ExecuteNonQuery()
        End Using
    End Function

    Friend Function Leggi(ByVal iDb As String, ByVal iSql As String, ByVal ParamArray iParametri() As Object) As DataTable
        Using c As New SqlConnection(Server & iDb)
            Dim dt As New DataTable()
            Call New SqlDataAdapter(Comando(c, iSql, iParametri)).Fill(dt)
            Return dt
        End Using
    End Function

    Private Function Comando(ByVal c As SqlConnection, ByVal iSql As String, ByVal iParametri() As Object) As SqlCommand
        Dim cmd As New SqlCommand(iSql, c)
        For i As Integer = 0 To iParametri.Length - 1 Step 2
            cmd.Parameters.AddWithValue(CStr(iParametri(i)), iParametri(i + 1))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Whether a modal form is up, so that it can be answered: Mono raises Shown inside Visible = True,
    ''' before the modal loop, and marks the form after it (shown_raised); while it maps the window it
    ''' already runs timer ticks, and a form closed then stays open.
    ''' </summary>
    Friend Function Mostrata(ByVal f As Form) As Boolean
        Return CBool(GetType(Form).GetField("shown_raised", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))
    End Function

    ''' <summary>Lets the forms handle their pending events (Shown, loads, answers to dialogs).</summary>
    Friend Sub Attendi(Optional ByVal giri As Integer = 20)
        For i As Integer = 1 To giri
            Application.DoEvents()
            Thread.Sleep(20)
        Next
    End Sub

    ''' <summary>Lets the forms work (timers, workers, Shown) until the condition holds, then a little more; fails after 60 s.</summary>
    Friend Sub Attendi(ByVal iCondizione As Func(Of Boolean))
        Dim fine As DateTime = Now.AddSeconds(60)
        Do Until iCondizione()
            If Now > fine Then Throw New TimeoutException("the forms did not get there")
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Attendi(10)
    End Sub

    ''' <summary>A control's controls, and theirs, depth first.</summary>
    Friend Iterator Function Tutti(ByVal c As Control) As IEnumerable(Of Control)
        For Each x As Control In c.Controls
            Yield x
            For Each y In Tutti(x)
                Yield y
            Next
        Next
    End Function

    ''' <summary>
    ''' A click where the form draws the button showing the text (a tab's header, a ribbon item): the
    ''' control under the button's middle, the button itself when nothing covers it, is clicked.
    ''' </summary>
    Friend Sub Clicca(ByVal f As Form, ByVal iTesto As String)
        Dim b = Tutti(f).OfType(Of Button)().First(Function(x) x.Visible AndAlso x.Text.Replace("&", "") = iTesto)
        Dim punto = b.PointToScreen(New Drawing.Point(b.Width \ 2, b.Height \ 2))
        Dim sotto As Control = f
        Dim figlio As Control = f.GetChildAtPoint(f.PointToClient(punto), GetChildAtPointSkip.Invisible)
        While figlio IsNot Nothing
            sotto = figlio
            figlio = sotto.GetChildAtPoint(sotto.PointToClient(punto), GetChildAtPointSkip.Invisible)
        End While
        DirectCast(sotto, Button).PerformClick()
        Attendi()
    End Sub

    ''' <summary>
    ''' Clicks (or double-clicks) the row of a UcGriglia whose column holds the value: the grid gets the
    ''' mouse's messages at the middle of that cell.
    ''' </summary>
    Friend Sub Seleziona(ByVal g As CALRIRIA.ObtaFen.UcGriglia, ByVal colonna As String, ByVal valore As String, Optional ByVal doppio As Boolean = False)
        Dim griglia = DirectCast(g.GetType().GetProperty("DgvOggetto", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(g), EvteRio.Windows.iGridLib.iGrid)
        Dim b = griglia.Rows.Cast(Of EvteRio.Windows.iGridLib.iGRow)().First(Function(r) r.Index > 0 AndAlso String.Equals(CStr(r.Cells(colonna).Value & ""), valore)).Cells(colonna).Bounds
        Dim punto As New IntPtr((b.Top + b.Height \ 2) << 16 Or (b.Left + b.Width \ 2))
        For Each m In If(doppio, {&H201, &H202, &H203, &H202}, {&H201, &H202})
            GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(griglia, {Message.Create(griglia.Handle, m, New IntPtr(If(m = &H202, 0, 1)), punto)})
        Next
        Attendi(5)
    End Sub

    ''' <summary>Sets a field of one of the program's (Friend) modules.</summary>
    Friend Sub Imposta(ByVal iModulo As String, ByVal iCampo As String, ByVal iValore As Object)
        Programma.GetType("CALRIRIA.ObtaFen." & iModulo).GetField(iCampo, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, iValore)
    End Sub

    ''' <summary>A control of a form by its designer name (VB keeps WithEvents fields behind properties).</summary>
    Friend Function Controllo(ByVal f As Form, ByVal iNome As String) As Control
        Return CType(f.GetType().GetProperty(iNome, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase).GetValue(f), Control)
    End Function

    ''' <summary>
    ''' Runs forms code on the tests' one forms thread (single-threaded apartment), rethrowing what it
    ''' throws. One thread for the whole run: Mono's WinForms delivers a BackgroundWorker's completion
    ''' only to the first thread that showed forms in the process.
    ''' </summary>
    Friend Sub SuThreadSTA(ByVal iAzione As Action)
        Dim errore As Exception = Nothing
        Dim fatto As New ManualResetEventSlim()
        Coda.Add(Sub()
                     Try
                         ' Mono hands BackgroundWorker completions to one forms thread of the process
                         ' (the first that made forms): it is pointed at this one, whatever ran before.
                         If Contesto Is Nothing Then Contesto = New Control() : Contesto.CreateControl()
                         GetType(WindowsFormsSynchronizationContext).GetField("invoke_control", BindingFlags.Static Or BindingFlags.NonPublic)?.SetValue(Nothing, Contesto)
                         iAzione()
                     Catch ex As Exception
                         errore = ex
                     Finally
                         fatto.Set()
                     End Try
                 End Sub)
        fatto.Wait()
        If errore IsNot Nothing Then Throw New Exception("forms thread", errore)
    End Sub

    Private ReadOnly Coda As Collections.Concurrent.BlockingCollection(Of Action) = ThreadForms()
    Private Contesto As Control

    Private Function ThreadForms() As Collections.Concurrent.BlockingCollection(Of Action)
        Dim q As New Collections.Concurrent.BlockingCollection(Of Action)
        Dim t As New Thread(Sub()
                                For Each a As Action In q.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub) With {.IsBackground = True}
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return q
    End Function
End Module
