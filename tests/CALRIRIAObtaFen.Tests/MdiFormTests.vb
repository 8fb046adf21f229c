Imports System.Reflection
Imports CALRIRIA.ObtaFen

''' <summary>
''' The main window (MdiForm): the online switch when the remote
''' server's name cannot be resolved, and the remote checks after a backup that cannot connect.
''' </summary>
Public Class MdiFormTests
    Const Anno As Integer = 2035

    ''' <summary>
    ''' The online switch turned on while the remote server's name cannot be resolved: the warning is
    ''' shown and the switch goes back off, with the remote checks stopped.
    ''' </summary>
    <Fact>
    Public Sub InterruttoreOnline_ServerNonRisolto_AvvisaERestaSpento()
        Prepara("dbObtaFen_mdiform_online", Anno, 1341, "ZT")
        Dim ping As FieldInfo = Programma.GetType("CALRIRIA.ObtaFen.OVHServer").GetField("IndirizzoPing", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static)
        Dim attivo As FieldInfo = Programma.GetType("CALRIRIA.ObtaFen.InfoAzienda").GetField("_ServizioOvhAttivo")
        Dim prima As Object() = {ping.GetValue(Nothing), attivo.GetValue(Nothing)}
        Dim stato As String = ""
        Try
            FinestreAnagrafiche.Esegui(Sub()
                                           Using f As New MdiForm
                                               ping.SetValue(Nothing, "calriria-server.invalid")
                                               GetType(MdiForm).GetField("_inLoading", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(f, False)
                                               Dim sw = DirectCast(Controllo(f, "Sw_SYNCROGaltadex"), DevComponents.DotNetBar.Controls.SwitchButton)
                                               ' The designer starts it on: off first, as a user would turn it off and on again.
                                               sw.Value = False
                                               sw.Value = True
                                               Attendi()
                                               stato = String.Join(" ", sw.Value, attivo.GetValue(Nothing),
                                                                   DirectCast(f.GetType().GetProperty("TimercontrolliRemoti", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), System.Windows.Forms.Timer).Enabled)
                                           End Using
                                       End Sub)
        Finally
            ping.SetValue(Nothing, prima(0))
            attivo.SetValue(Nothing, prima(1))
        End Try
        Assert.Equal("False False False", stato)
        Assert.Contains(FinestreAnagrafiche.Messaggi, Function(m) m.Contains("ASSENZA DI CONNESSIONE"))
    End Sub

    ''' <summary>
    ''' Backup (BI_Stru_Backup) stops the remote checks while it runs; when it cannot connect to the
    ''' year's database the checks start again.
    ''' </summary>
    <Fact>
    Public Sub Backup_ConnessioneNonRiuscita_IControlliRemotiRipartono()
        Prepara("dbObtaFen_mdiform_backup", Anno, 1342, "ZT")
        Dim server As FieldInfo = Programma.GetType("CALRIRIA.ObtaFen.ModuloConnessioni").GetField("ServerInformation")
        Dim prima As Object = server.GetValue(Nothing)
        Dim stato As String = ""
        Try
            server.SetValue(Nothing, New CALRIRIA.STRUTTURE.XmlConfig.IstanzaServer With {
                            .NomeServer = "127.0.0.1", .NomeInstanza = "SQLEXPRESS," & Istanza.Split(","c)(1), .NomeDB = "dbObtaFen_mdiform_assente_xxxx"})
            FinestreAnagrafiche.Esegui(Sub()
                                           Using f As New MdiForm
                                               Dim timer = DirectCast(f.GetType().GetProperty("TimercontrolliRemoti", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), System.Windows.Forms.Timer)
                                               timer.Enabled = True
                                               f.GetType().GetMethod("BI_Stru_Backup_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {f, EventArgs.Empty})
                                               stato = String.Join(" ", timer.Enabled, GetType(MdiForm).GetField("_StopWorker", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))
                                               timer.Enabled = False
                                           End Using
                                       End Sub)
        Finally
            server.SetValue(Nothing, prima)
        End Try
        Assert.Contains(FinestreAnagrafiche.Messaggi, Function(m) m.StartsWith("MessageBoxForm: Connessione"))
        Assert.Equal("True False", stato)
    End Sub
End Class
