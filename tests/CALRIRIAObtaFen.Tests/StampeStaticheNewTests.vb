Imports System.IO
Imports System.Reflection

''' <summary>
''' The splash's login for a year before 2023 (Frm_Splash.ChiamaAccesso) and the filters of
''' Frm_StampeStatiche_Adozionali_NEW (GetFiltroAggiuntivo, the adoption-type options), against
''' the SQL Server stand-in (scripts/sqlserver-start.sh). Databases: statiche_new_*.
''' </summary>
Public Class StampeStaticheNewTests

    ' ---- login before 2023 ----------------------------------------------------------------------

    ''' <summary>
    ''' A year before 2023 checks the login on the year's own agents table: a wrong password is
    ''' refused there, before the licence check after the login.
    ''' </summary>
    <Fact>
    Public Sub ChiamaAccesso_AnnoPrima2023_PasswordSbagliata_ERifiutata()
        Const anno As Integer = 2012
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "statiche-new-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(cartella, "BackupDB"))
        System.IO.File.WriteAllText(Path.Combine(cartella, "BackupDB", "precedente.bak"), "")
        Dim bin As String = Path.GetDirectoryName(GetType(StampeStaticheNewTests).Assembly.Location)
        Dim config As String = Path.Combine(cartella, "Config.Xml")
        System.IO.File.WriteAllText(config, System.IO.File.ReadAllText(Path.Combine(bin, "XmlFile", "Config.Xml")).Replace("dbObtaFen_xxxx", "statiche_new_xxxx"))
        Prepara("statiche_new_" & anno, anno)
        Esegui("statiche_new_" & anno, "INSERT INTO AnagraficaSubAgente (Id, Cognome, Nome, Login, Password, TipoSubAgente, isDeleted) VALUES (12, 'Rossi', 'Mario', 'statiche_new', 'giusta', 0, 0)")
        CALRIRIA.DATABASE.PublicVariabili.Connessione._StringheDiConnessione.StringaLicenze = Server & "dbObtaFenLicenza"
        ' The row the splash writes itself for a year without one (agency -1, no licence).
        Dim rigaLicenza As Boolean = New CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria(anno.ToString).AnnoSociale = "XXXX"
        If rigaLicenza Then
            Dim riga As New CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria() With {.AnnoSociale = anno.ToString}
            Dim err As String = ""
            Assert.True(riga._inserisciriga(riga, err), err)
        End If
        Dim esito As Object = Nothing, messaggio As String = Nothing, registrazione As Boolean = False
        Try
            Imposta("ModuloFile", "SettaggiGenerali", config)
            Imposta("ModuloDirectory", "BackupDirectory", Path.Combine(cartella, "BackupDB") & Path.DirectorySeparatorChar)
            Imposta("ModuloDirectory", "ApplicationDirectory", cartella & Path.DirectorySeparatorChar)
            SuThreadSTA(Sub()
                            Using f As New CALRIRIA.ObtaFen.Frm_Splash, t As New System.Windows.Forms.Timer With {.Interval = 100}
                                ' Past the login the start ends at the registration form: it is closed, and the
                                ' splash's disposal before the program's End stops the login (as AccessoTests).
                                AddHandler t.Tick, Sub()
                                                       For Each x In Application.OpenForms.OfType(Of CALRIRIA.ObtaFen.Frm_registrazione)().Where(Function(r) r.Visible).ToList()
                                                           registrazione = True
                                                           x.Close()
                                                       Next
                                                   End Sub
                                Dim fermato As Boolean = False
                                AddHandler f.FormClosing, Sub(s, e) e.Cancel = registrazione AndAlso Not fermato
                                AddHandler f.Disposed, Sub()
                                                           If registrazione AndAlso Not fermato Then fermato = True : Throw New OperationCanceledException()
                                                       End Sub
                                t.Start()
                                Controllo(f, "Text_AnnoSociale").Text = anno.ToString
                                Controllo(f, "txt_login").Text = "statiche_new"
                                Controllo(f, "txt_Password").Text = "sbagliata"
                                Try
                                    esito = GetType(CALRIRIA.ObtaFen.Frm_Splash).GetMethod("ChiamaAccesso", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {True})
                                Catch ex As TargetInvocationException When TypeOf ex.InnerException Is OperationCanceledException
                                End Try
                                messaggio = Controllo(f, "labelErrorAccesso").Text
                            End Using
                        End Sub)
        Finally
            ' The program's own settings again (the database name the login read from the copy).
            Imposta("ModuloFile", "SettaggiGenerali", Path.Combine(bin, "XmlFile", "Config.Xml"))
            CALRIRIA.ObtaFen.ReadWriteUtility.StringaConnessione.InizializzaStringaConnessione(True)
            If rigaLicenza Then Esegui("dbObtaFenLicenza", "DELETE FROM AgenziaLicenzataria WHERE AnnoSociale = @anno AND Idagenzia = -1", "@anno", anno)
            Directory.Delete(cartella, True)
        End Try
        Assert.False(registrazione)
        Assert.Equal(False, esito)
        Assert.Equal("Dati inseriti non validi", messaggio)
    End Sub

    ' ---- statistics filters -----------------------------------------------------------------------

    ''' <summary>
    ''' The extra filter of the statistics for the ticked options, applied to rows with its columns:
    ''' start of cycle with not owned keeps the rows that are both; the narrative exclusion alone,
    ''' which names no discipline, leaves every row.
    ''' </summary>
    <Theory>
    <InlineData("CK_TA_INIZIOCICLO,CK_TA_NONINPOSSESSO", 1)>
    <InlineData("ck_PA_Narrative", 4)>
    Public Sub FiltroAggiuntivo_OpzioniSpuntate_FiltroValido(ByVal iSpunte As String, ByVal iRighe As Integer)
        Dim filtro As String = Nothing
        SuThreadSTA(Sub()
                        Using f As New CALRIRIA.ObtaFen.Frm_StampeStatiche_Adozionali_NEW
                            For Each nome As String In iSpunte.Split(","c)
                                CType(Controllo(f, nome), Object).Checked = True
                            Next
                            filtro = CStr(GetType(CALRIRIA.ObtaFen.Frm_StampeStatiche_Adozionali_NEW).GetMethod("GetFiltroAggiuntivo", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing))
                        End Using
                    End Sub)
        Dim dt As New DataTable()
        dt.Columns.Add("inizioCiclo", GetType(Integer))
        dt.Columns.Add("DaAcquistare", GetType(String))
        dt.Columns.Add("Disciplina", GetType(String))
        dt.Rows.Add(1, "S", "ITALIANO")
        dt.Rows.Add(1, "N", "STORIA")
        dt.Rows.Add(0, "S", "NARRATIVA")
        dt.Rows.Add(0, "N", "MATEMATICA")
        Assert.Equal(iRighe, New DataView(dt, filtro.Trim(), "", DataViewRowState.CurrentRows).Count)
    End Sub

    ''' <summary>
    ''' Unticking the only ticked adoption type runs none of the handler's branches: the form still
    ''' takes the next option change (its re-entry guard is lowered).
    ''' </summary>
    <Fact>
    Public Sub TipoAdozione_NessunaSpunta_IlGuardiaTornaGiu()
        Dim guardia As Object = Nothing
        SuThreadSTA(Sub()
                        Using f As New CALRIRIA.ObtaFen.Frm_StampeStatiche_Adozionali_NEW
                            Dim campo As FieldInfo = GetType(CALRIRIA.ObtaFen.Frm_StampeStatiche_Adozionali_NEW).GetField("_inLoading", BindingFlags.NonPublic Or BindingFlags.Instance)
                            campo.SetValue(f, False)
                            CType(Controllo(f, "CK_TA_TUTTI"), Object).Checked = False
                            guardia = campo.GetValue(f)
                        End Using
                    End Sub)
        Assert.Equal(False, guardia)
    End Sub

End Class
