' Splash screen for the client, built on the DevExpress SplashScreen, that also holds controls
' whose names point to login, password-change and password-recovery steps. On load it shows the
' client version and its date, switches the main frame to the splash page, and replaces the
' application's configuration file with a newly delivered one if one is waiting in the install
' folder.
Imports CALRIRIA.DATABASE
Imports DevExpress.XtraEditors
Imports CALRIRIA.COSTANTI1
Imports DevComponents.DotNetBar

Partial Public Class Frm_Splash
    Inherits DevExpress.XtraSplashScreen.SplashScreen

    ''' <summary>
    ''' WithEvents lets methods of this class bind these controls' events with Handles clauses.
    ''' </summary>
    Private WithEvents peLogo_Pg1 As DevExpress.XtraEditors.PictureEdit
    Private WithEvents label_SUBTITOLO As DevExpress.XtraEditors.LabelControl
    Private WithEvents label_TITOLO As DevExpress.XtraEditors.LabelControl
    Private WithEvents Label_Assistenza As DevComponents.DotNetBar.LabelX
    Private WithEvents label_TitoloLogin As DevExpress.XtraEditors.LabelControl
    Private WithEvents labelErrorAccesso As DevExpress.XtraEditors.LabelControl
    Private WithEvents cmdEsci As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cmdLogIN As DevExpress.XtraEditors.SimpleButton
    Private WithEvents grPassword As System.Windows.Forms.GroupBox
    Private WithEvents txt_Password As DevExpress.XtraEditors.TextEdit
    Private WithEvents GrNomeUtente As System.Windows.Forms.GroupBox
    Private WithEvents txt_login As DevExpress.XtraEditors.TextEdit
    Private WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Private WithEvents picture_SPLASH As PictureBox
    Private WithEvents labelnfoAccesso As DevExpress.XtraEditors.LabelControl
    Private WithEvents GroupBox1 As GroupBox
    Private WithEvents Text_AnnoSociale As DevExpress.XtraEditors.TextEdit
    Private WithEvents label_MessaggioAttesa_Pg1 As DevExpress.XtraEditors.LabelControl
    Private WithEvents label_VER_Client As DevExpress.XtraEditors.LabelControl
    Private WithEvents GroupBox2 As GroupBox
    Private WithEvents Label_Assistenza_pg2 As DevComponents.DotNetBar.LabelX
    Private WithEvents grPassword_Cambia As GroupBox
    Private WithEvents GrNomeUtente_Cambia As GroupBox
    Private WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Private WithEvents PictureEdit2 As DevExpress.XtraEditors.PictureEdit
    Private WithEvents GroupBox3 As GroupBox
    Private WithEvents txt_EmailRecupero_Cambia As DevExpress.XtraEditors.TextEdit
    Private WithEvents Label_Assistenza_PgCambiaPWD As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelInfoCambiaPassword As DevExpress.XtraEditors.LabelControl
    Private WithEvents labelErrorCambiaPassword As DevExpress.XtraEditors.LabelControl
    Private WithEvents Cmd_InviaCambiaPassword As DevExpress.XtraEditors.SimpleButton
    Private WithEvents GroupBox4 As GroupBox
    Private WithEvents txt_EmailRecupero_Conferma As DevExpress.XtraEditors.TextEdit
    Private WithEvents Cmd_Esci_InviaDati As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cmd_EsciRecuperoPassword As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cmdInviaRecuperoPassword As DevExpress.XtraEditors.SimpleButton
    Private WithEvents GroupBox5 As GroupBox
    Private WithEvents Text_EmailRecuperaPassword As DevExpress.XtraEditors.TextEdit
    Private WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Private WithEvents PictureEdit3 As DevExpress.XtraEditors.PictureEdit
    ''' <summary>
    ''' Unlike the other inputs, the two new-password fields are ButtonEdit controls, so they can
    ''' carry embedded buttons beside the text.
    ''' </summary>
    Private WithEvents txt_Nuova_Password As DevExpress.XtraEditors.ButtonEdit
    Private WithEvents txt_Conferma_password As DevExpress.XtraEditors.ButtonEdit

    ''' <summary>
    ''' Two different types share the name TBL_ANAGRAFICA_SUBAGENTE, one under DATI and one under
    ''' OVH.GALTADEX, so each is written fully qualified; both are created once, when the form is
    ''' constructed.
    ''' </summary>
    Private cLogin As DATABASE.Mapping.DATI.TBL.TBL_ANAGRAFICA_SUBAGENTE = New DATABASE.Mapping.DATI.TBL.TBL_ANAGRAFICA_SUBAGENTE()
    Private cLoginRemoto As DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_ANAGRAFICA_SUBAGENTE = New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_ANAGRAFICA_SUBAGENTE()

    ''' <summary>
    ''' InitializeComponent has to run here so every control exists before the Load handler sets its
    ''' text or selects a page.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Frm_Splash_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The label reads as the version, the Italian "del", then the version date.
        label_VER_Client.Text = InfoUtente.Version & " del " & InfoUtente.DataVersione
        ' Each load starts on the splash page, whichever page was selected before.
        Main_Frame.SelectedPage = Page_Splash

        ' StartupPath is the folder holding the executable; the file paths below are built by
        ' joining it with a backslash.
        Dim sPath As String = Application.StartupPath
        ' A downloaded settings file arrives as GaltadexSocio.exe.zip in the install folder. Despite
        ' the extension, it is renamed as-is into the app's configuration file, without being
        ' unpacked.
        If System.IO.File.Exists(sPath & "\GaltadexSocio.exe.zip") = True Then
            ' The old config is deleted first because Rename raises an error when the target name
            ' already exists.
            If System.IO.File.Exists(sPath & "\GaltadexSocio.exe.config") = True Then
                System.IO.File.Delete(sPath & "\GaltadexSocio.exe.config")
            End If
            ' After the rename the .zip name is gone, so each delivered file is swapped in only
            ' once.
            Rename(sPath & "\GaltadexSocio.exe.zip", sPath & "\GaltadexSocio.exe.config")
        End If
    End Sub


End Class
