Partial Class Frm_Splash
    Inherits DevExpress.XtraSplashScreen.SplashScreen

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Splash))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.Main_Frame = New DevExpress.XtraBars.Navigation.NavigationFrame()
        Me.Page_Splash = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.label_MessaggioAttesa_Pg1 = New DevExpress.XtraEditors.LabelControl()
        Me.label_SUBTITOLO = New DevExpress.XtraEditors.LabelControl()
        Me.label_TITOLO = New DevExpress.XtraEditors.LabelControl()
        Me.Label_Assistenza = New DevComponents.DotNetBar.LabelX()
        Me.peLogo_Pg1 = New DevExpress.XtraEditors.PictureEdit()
        Me.Page_Accesso = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.Link_recuperaPWD = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Progress_Login = New DevExpress.XtraEditors.ProgressBarControl()
        Me.Label_Assistenza_pg2 = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Switch_SyncroGaltadex = New DevExpress.XtraEditors.ToggleSwitch()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Text_AnnoSociale = New DevExpress.XtraEditors.TextEdit()
        Me.labelnfoAccesso = New DevExpress.XtraEditors.LabelControl()
        Me.label_TitoloLogin = New DevExpress.XtraEditors.LabelControl()
        Me.labelErrorAccesso = New DevExpress.XtraEditors.LabelControl()
        Me.cmdEsci = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdLogIN = New DevExpress.XtraEditors.SimpleButton()
        Me.grPassword = New System.Windows.Forms.GroupBox()
        Me.txt_Password = New DevExpress.XtraEditors.TextEdit()
        Me.GrNomeUtente = New System.Windows.Forms.GroupBox()
        Me.txt_login = New DevExpress.XtraEditors.TextEdit()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.Page_CambiaPWD = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.Progress_InviaDati = New DevExpress.XtraEditors.ProgressBarControl()
        Me.Cmd_Esci_InviaDati = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txt_EmailRecupero_Conferma = New DevExpress.XtraEditors.TextEdit()
        Me.Label_Assistenza_PgCambiaPWD = New DevComponents.DotNetBar.LabelX()
        Me.LabelInfoCambiaPassword = New DevExpress.XtraEditors.LabelControl()
        Me.labelErrorCambiaPassword = New DevExpress.XtraEditors.LabelControl()
        Me.Cmd_InviaCambiaPassword = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txt_EmailRecupero_Cambia = New DevExpress.XtraEditors.TextEdit()
        Me.grPassword_Cambia = New System.Windows.Forms.GroupBox()
        Me.txt_Conferma_password = New DevExpress.XtraEditors.ButtonEdit()
        Me.GrNomeUtente_Cambia = New System.Windows.Forms.GroupBox()
        Me.txt_Nuova_Password = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.PictureEdit2 = New DevExpress.XtraEditors.PictureEdit()
        Me.Page_RecuperaPwd = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.cmd_EsciRecuperoPassword = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdInviaRecuperoPassword = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Text_EmailRecuperaPassword = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.PictureEdit3 = New DevExpress.XtraEditors.PictureEdit()
        Me.picture_SPLASH = New System.Windows.Forms.PictureBox()
        Me.label_VER_Client = New DevExpress.XtraEditors.LabelControl()
        CType(Me.Main_Frame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Main_Frame.SuspendLayout()
        Me.Page_Splash.SuspendLayout()
        CType(Me.peLogo_Pg1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Page_Accesso.SuspendLayout()
        CType(Me.Link_recuperaPWD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Progress_Login.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Switch_SyncroGaltadex.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Text_AnnoSociale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grPassword.SuspendLayout()
        CType(Me.txt_Password.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrNomeUtente.SuspendLayout()
        CType(Me.txt_login.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Page_CambiaPWD.SuspendLayout()
        CType(Me.Progress_InviaDati.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.txt_EmailRecupero_Conferma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.txt_EmailRecupero_Cambia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grPassword_Cambia.SuspendLayout()
        CType(Me.txt_Conferma_password.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrNomeUtente_Cambia.SuspendLayout()
        CType(Me.txt_Nuova_Password.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Page_RecuperaPwd.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.Text_EmailRecuperaPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picture_SPLASH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Main_Frame
        '
        Me.Main_Frame.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Main_Frame.Appearance.BackColor = System.Drawing.Color.White
        Me.Main_Frame.Appearance.Options.UseBackColor = True
        Me.Main_Frame.Controls.Add(Me.Page_Splash)
        Me.Main_Frame.Controls.Add(Me.Page_Accesso)
        Me.Main_Frame.Controls.Add(Me.Page_CambiaPWD)
        Me.Main_Frame.Controls.Add(Me.Page_RecuperaPwd)
        Me.Main_Frame.Location = New System.Drawing.Point(5, 5)
        Me.Main_Frame.Name = "Main_Frame"
        Me.Main_Frame.Pages.AddRange(New DevExpress.XtraBars.Navigation.NavigationPageBase() {Me.Page_Splash, Me.Page_Accesso, Me.Page_CambiaPWD, Me.Page_RecuperaPwd})
        Me.Main_Frame.SelectedPage = Me.Page_Splash
        Me.Main_Frame.Size = New System.Drawing.Size(470, 759)
        Me.Main_Frame.TabIndex = 0
        Me.Main_Frame.Text = "NavigationFrame1"
        '
        'Page_Splash
        '
        Me.Page_Splash.Controls.Add(Me.label_MessaggioAttesa_Pg1)
        Me.Page_Splash.Controls.Add(Me.label_SUBTITOLO)
        Me.Page_Splash.Controls.Add(Me.label_TITOLO)
        Me.Page_Splash.Controls.Add(Me.Label_Assistenza)
        Me.Page_Splash.Controls.Add(Me.peLogo_Pg1)
        Me.Page_Splash.Name = "Page_Splash"
        Me.Page_Splash.Size = New System.Drawing.Size(470, 759)
        '
        'label_MessaggioAttesa_Pg1
        '
        Me.label_MessaggioAttesa_Pg1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label_MessaggioAttesa_Pg1.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_MessaggioAttesa_Pg1.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.label_MessaggioAttesa_Pg1.Appearance.Options.UseFont = True
        Me.label_MessaggioAttesa_Pg1.Appearance.Options.UseForeColor = True
        Me.label_MessaggioAttesa_Pg1.Appearance.Options.UseTextOptions = True
        Me.label_MessaggioAttesa_Pg1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.label_MessaggioAttesa_Pg1.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.label_MessaggioAttesa_Pg1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.label_MessaggioAttesa_Pg1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.label_MessaggioAttesa_Pg1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftTop
        Me.label_MessaggioAttesa_Pg1.ImageOptions.Alignment = System.Drawing.ContentAlignment.TopLeft
        Me.label_MessaggioAttesa_Pg1.ImageOptions.ImageUri.Uri = "outlook%20inspired/walking"
        Me.label_MessaggioAttesa_Pg1.Location = New System.Drawing.Point(26, 315)
        Me.label_MessaggioAttesa_Pg1.Name = "label_MessaggioAttesa_Pg1"
        Me.label_MessaggioAttesa_Pg1.Size = New System.Drawing.Size(421, 246)
        Me.label_MessaggioAttesa_Pg1.TabIndex = 248
        Me.label_MessaggioAttesa_Pg1.Text = "... In Fase di Caricamento  ...."
        '
        'label_SUBTITOLO
        '
        Me.label_SUBTITOLO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label_SUBTITOLO.Appearance.Font = New System.Drawing.Font("Segoe UI", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_SUBTITOLO.Appearance.Options.UseFont = True
        Me.label_SUBTITOLO.Appearance.Options.UseTextOptions = True
        Me.label_SUBTITOLO.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.label_SUBTITOLO.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.label_SUBTITOLO.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.label_SUBTITOLO.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.label_SUBTITOLO.Location = New System.Drawing.Point(22, 200)
        Me.label_SUBTITOLO.Name = "label_SUBTITOLO"
        Me.label_SUBTITOLO.Size = New System.Drawing.Size(357, 85)
        Me.label_SUBTITOLO.TabIndex = 247
        Me.label_SUBTITOLO.Text = "Gestione Integrata Adozioni Alnerel"
        '
        'label_TITOLO
        '
        Me.label_TITOLO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label_TITOLO.Appearance.Font = New System.Drawing.Font("Segoe UI", 22.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_TITOLO.Appearance.Options.UseFont = True
        Me.label_TITOLO.Appearance.Options.UseTextOptions = True
        Me.label_TITOLO.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.label_TITOLO.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.label_TITOLO.Location = New System.Drawing.Point(8, 146)
        Me.label_TITOLO.Name = "label_TITOLO"
        Me.label_TITOLO.Size = New System.Drawing.Size(393, 48)
        Me.label_TITOLO.TabIndex = 246
        Me.label_TITOLO.Text = "G.I.Ad.A."
        '
        'Label_Assistenza
        '
        Me.Label_Assistenza.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Assistenza.BackColor = System.Drawing.Color.White
        Me.Label_Assistenza.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_Assistenza.BackgroundStyle.BorderTopColor = System.Drawing.Color.White
        Me.Label_Assistenza.BackgroundStyle.BorderTopWidth = 1
        Me.Label_Assistenza.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_Assistenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_Assistenza.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Assistenza.ForeColor = System.Drawing.Color.White
        Me.Label_Assistenza.Image = CType(resources.GetObject("Label_Assistenza.Image"), System.Drawing.Image)
        Me.Label_Assistenza.Location = New System.Drawing.Point(5, 686)
        Me.Label_Assistenza.Name = "Label_Assistenza"
        Me.Label_Assistenza.Size = New System.Drawing.Size(452, 41)
        Me.Label_Assistenza.TabIndex = 245
        Me.Label_Assistenza.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'peLogo_Pg1
        '
        Me.peLogo_Pg1.EditValue = CType(resources.GetObject("peLogo_Pg1.EditValue"), Object)
        Me.peLogo_Pg1.Location = New System.Drawing.Point(5, 4)
        Me.peLogo_Pg1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.peLogo_Pg1.Name = "peLogo_Pg1"
        Me.peLogo_Pg1.Properties.AllowFocused = False
        Me.peLogo_Pg1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.peLogo_Pg1.Properties.Appearance.Options.UseBackColor = True
        Me.peLogo_Pg1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.peLogo_Pg1.Properties.ShowMenu = False
        Me.peLogo_Pg1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.peLogo_Pg1.Size = New System.Drawing.Size(474, 99)
        Me.peLogo_Pg1.TabIndex = 9
        '
        'Page_Accesso
        '
        Me.Page_Accesso.Controls.Add(Me.Link_recuperaPWD)
        Me.Page_Accesso.Controls.Add(Me.Progress_Login)
        Me.Page_Accesso.Controls.Add(Me.Label_Assistenza_pg2)
        Me.Page_Accesso.Controls.Add(Me.GroupBox2)
        Me.Page_Accesso.Controls.Add(Me.GroupBox1)
        Me.Page_Accesso.Controls.Add(Me.labelnfoAccesso)
        Me.Page_Accesso.Controls.Add(Me.label_TitoloLogin)
        Me.Page_Accesso.Controls.Add(Me.labelErrorAccesso)
        Me.Page_Accesso.Controls.Add(Me.cmdEsci)
        Me.Page_Accesso.Controls.Add(Me.cmdLogIN)
        Me.Page_Accesso.Controls.Add(Me.grPassword)
        Me.Page_Accesso.Controls.Add(Me.GrNomeUtente)
        Me.Page_Accesso.Controls.Add(Me.PictureEdit1)
        Me.Page_Accesso.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Page_Accesso.Name = "Page_Accesso"
        Me.Page_Accesso.Size = New System.Drawing.Size(470, 759)
        '
        'Link_recuperaPWD
        '
        Me.Link_recuperaPWD.EditValue = "Recupera Password"
        Me.Link_recuperaPWD.Location = New System.Drawing.Point(27, 536)
        Me.Link_recuperaPWD.Name = "Link_recuperaPWD"
        Me.Link_recuperaPWD.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Link_recuperaPWD.Properties.Appearance.Options.UseFont = True
        Me.Link_recuperaPWD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.Link_recuperaPWD.Size = New System.Drawing.Size(426, 28)
        Me.Link_recuperaPWD.TabIndex = 248
        Me.Link_recuperaPWD.Tag = ""
        '
        'Progress_Login
        '
        Me.Progress_Login.Location = New System.Drawing.Point(27, 572)
        Me.Progress_Login.Name = "Progress_Login"
        Me.Progress_Login.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.Progress_Login.Size = New System.Drawing.Size(426, 30)
        Me.Progress_Login.TabIndex = 247
        Me.Progress_Login.Visible = False
        '
        'Label_Assistenza_pg2
        '
        Me.Label_Assistenza_pg2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Assistenza_pg2.BackColor = System.Drawing.Color.White
        Me.Label_Assistenza_pg2.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_Assistenza_pg2.BackgroundStyle.BorderTopColor = System.Drawing.Color.White
        Me.Label_Assistenza_pg2.BackgroundStyle.BorderTopWidth = 1
        Me.Label_Assistenza_pg2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_Assistenza_pg2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_Assistenza_pg2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Assistenza_pg2.ForeColor = System.Drawing.Color.White
        Me.Label_Assistenza_pg2.Image = CType(resources.GetObject("Label_Assistenza_pg2.Image"), System.Drawing.Image)
        Me.Label_Assistenza_pg2.Location = New System.Drawing.Point(26, 715)
        Me.Label_Assistenza_pg2.Name = "Label_Assistenza_pg2"
        Me.Label_Assistenza_pg2.Size = New System.Drawing.Size(441, 41)
        Me.Label_Assistenza_pg2.TabIndex = 246
        Me.Label_Assistenza_pg2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Switch_SyncroGaltadex)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(250, 125)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(21, 6, 6, 6)
        Me.GroupBox2.Size = New System.Drawing.Size(203, 64)
        Me.GroupBox2.TabIndex = 32
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Syncro Galtadex"
        '
        'Switch_SyncroGaltadex
        '
        Me.Switch_SyncroGaltadex.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Switch_SyncroGaltadex.EditValue = True
        Me.Switch_SyncroGaltadex.Location = New System.Drawing.Point(15, 27)
        Me.Switch_SyncroGaltadex.Name = "Switch_SyncroGaltadex"
        Me.Switch_SyncroGaltadex.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.Switch_SyncroGaltadex.Properties.Appearance.BackColor2 = System.Drawing.Color.Brown
        Me.Switch_SyncroGaltadex.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Switch_SyncroGaltadex.Properties.Appearance.ForeColor = System.Drawing.Color.DarkGreen
        Me.Switch_SyncroGaltadex.Properties.Appearance.Options.UseBackColor = True
        Me.Switch_SyncroGaltadex.Properties.Appearance.Options.UseFont = True
        Me.Switch_SyncroGaltadex.Properties.Appearance.Options.UseForeColor = True
        Me.Switch_SyncroGaltadex.Properties.OffText = "NON ATTIVO"
        Me.Switch_SyncroGaltadex.Properties.OnText = "ATTIVO"
        Me.Switch_SyncroGaltadex.Size = New System.Drawing.Size(177, 27)
        Me.Switch_SyncroGaltadex.TabIndex = 0
        Me.Switch_SyncroGaltadex.TabStop = False
        Me.Switch_SyncroGaltadex.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Text_AnnoSociale)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(27, 125)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(21, 6, 6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(203, 64)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Anno Sociale"
        '
        'Text_AnnoSociale
        '
        Me.Text_AnnoSociale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_AnnoSociale.EditValue = "Anno Sociale"
        Me.Text_AnnoSociale.Location = New System.Drawing.Point(24, 23)
        Me.Text_AnnoSociale.Name = "Text_AnnoSociale"
        Me.Text_AnnoSociale.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_AnnoSociale.Properties.Appearance.ForeColor = System.Drawing.Color.DarkGreen
        Me.Text_AnnoSociale.Properties.Appearance.Options.UseFont = True
        Me.Text_AnnoSociale.Properties.Appearance.Options.UseForeColor = True
        Me.Text_AnnoSociale.Properties.Appearance.Options.UseTextOptions = True
        Me.Text_AnnoSociale.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Text_AnnoSociale.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.Text_AnnoSociale.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.Text_AnnoSociale.Properties.Mask.BeepOnError = True
        Me.Text_AnnoSociale.Properties.Mask.EditMask = "d"
        Me.Text_AnnoSociale.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.Text_AnnoSociale.Size = New System.Drawing.Size(170, 36)
        Me.Text_AnnoSociale.TabIndex = 0
        Me.Text_AnnoSociale.TabStop = False
        '
        'labelnfoAccesso
        '
        Me.labelnfoAccesso.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labelnfoAccesso.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelnfoAccesso.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.labelnfoAccesso.Appearance.Options.UseFont = True
        Me.labelnfoAccesso.Appearance.Options.UseForeColor = True
        Me.labelnfoAccesso.Appearance.Options.UseTextOptions = True
        Me.labelnfoAccesso.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.labelnfoAccesso.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.labelnfoAccesso.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.labelnfoAccesso.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.labelnfoAccesso.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftTop
        Me.labelnfoAccesso.ImageOptions.Alignment = System.Drawing.ContentAlignment.TopLeft
        Me.labelnfoAccesso.ImageOptions.ImageUri.Uri = "outlook%20inspired/walking"
        Me.labelnfoAccesso.Location = New System.Drawing.Point(26, 621)
        Me.labelnfoAccesso.Name = "labelnfoAccesso"
        Me.labelnfoAccesso.Size = New System.Drawing.Size(427, 140)
        Me.labelnfoAccesso.TabIndex = 30
        Me.labelnfoAccesso.Text = "labelControl1"
        Me.labelnfoAccesso.Visible = False
        '
        'label_TitoloLogin
        '
        Me.label_TitoloLogin.AllowHtmlString = True
        Me.label_TitoloLogin.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.label_TitoloLogin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label_TitoloLogin.Appearance.Font = New System.Drawing.Font("Segoe UI", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_TitoloLogin.Appearance.Options.UseFont = True
        Me.label_TitoloLogin.Appearance.Options.UseTextOptions = True
        Me.label_TitoloLogin.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.label_TitoloLogin.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.label_TitoloLogin.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.label_TitoloLogin.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.label_TitoloLogin.Location = New System.Drawing.Point(26, 195)
        Me.label_TitoloLogin.Name = "label_TitoloLogin"
        Me.label_TitoloLogin.Size = New System.Drawing.Size(427, 57)
        Me.label_TitoloLogin.TabIndex = 26
        Me.label_TitoloLogin.Text = "Inserisci Le tue credenziali e Clicca su <b>Accedi</b>"
        '
        'labelErrorAccesso
        '
        Me.labelErrorAccesso.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labelErrorAccesso.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelErrorAccesso.Appearance.ForeColor = System.Drawing.Color.Red
        Me.labelErrorAccesso.Appearance.Options.UseFont = True
        Me.labelErrorAccesso.Appearance.Options.UseForeColor = True
        Me.labelErrorAccesso.Appearance.Options.UseTextOptions = True
        Me.labelErrorAccesso.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.labelErrorAccesso.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.labelErrorAccesso.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.labelErrorAccesso.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.labelErrorAccesso.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftTop
        Me.labelErrorAccesso.ImageOptions.Alignment = System.Drawing.ContentAlignment.TopLeft
        Me.labelErrorAccesso.ImageOptions.SvgImage = CType(resources.GetObject("labelErrorAccesso.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.labelErrorAccesso.Location = New System.Drawing.Point(26, 598)
        Me.labelErrorAccesso.Name = "labelErrorAccesso"
        Me.labelErrorAccesso.Size = New System.Drawing.Size(427, 163)
        Me.labelErrorAccesso.TabIndex = 28
        Me.labelErrorAccesso.Text = "labelControl1"
        Me.labelErrorAccesso.Visible = False
        '
        'cmdEsci
        '
        Me.cmdEsci.Appearance.BackColor = System.Drawing.Color.Crimson
        Me.cmdEsci.Appearance.BorderColor = System.Drawing.Color.White
        Me.cmdEsci.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsci.Appearance.FontStyleDelta = System.Drawing.FontStyle.Italic
        Me.cmdEsci.Appearance.Options.UseBackColor = True
        Me.cmdEsci.Appearance.Options.UseBorderColor = True
        Me.cmdEsci.Appearance.Options.UseFont = True
        Me.cmdEsci.Appearance.Options.UseImage = True
        Me.cmdEsci.ImageOptions.SvgImage = CType(resources.GetObject("cmdEsci.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdEsci.Location = New System.Drawing.Point(26, 466)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(427, 64)
        Me.cmdEsci.TabIndex = 4
        Me.cmdEsci.TabStop = False
        Me.cmdEsci.Text = "ESCI"
        '
        'cmdLogIN
        '
        Me.cmdLogIN.Appearance.BackColor = System.Drawing.Color.DodgerBlue
        Me.cmdLogIN.Appearance.BorderColor = System.Drawing.Color.White
        Me.cmdLogIN.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLogIN.Appearance.FontStyleDelta = System.Drawing.FontStyle.Italic
        Me.cmdLogIN.Appearance.Options.UseBackColor = True
        Me.cmdLogIN.Appearance.Options.UseBorderColor = True
        Me.cmdLogIN.Appearance.Options.UseFont = True
        Me.cmdLogIN.Appearance.Options.UseImage = True
        Me.cmdLogIN.ImageOptions.SvgImage = CType(resources.GetObject("cmdLogIN.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdLogIN.Location = New System.Drawing.Point(26, 388)
        Me.cmdLogIN.Name = "cmdLogIN"
        Me.cmdLogIN.Size = New System.Drawing.Size(427, 64)
        Me.cmdLogIN.TabIndex = 3
        Me.cmdLogIN.TabStop = False
        Me.cmdLogIN.Text = "ACCEDI"
        '
        'grPassword
        '
        Me.grPassword.Controls.Add(Me.txt_Password)
        Me.grPassword.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grPassword.Location = New System.Drawing.Point(26, 320)
        Me.grPassword.Name = "grPassword"
        Me.grPassword.Padding = New System.Windows.Forms.Padding(21, 3, 3, 3)
        Me.grPassword.Size = New System.Drawing.Size(427, 64)
        Me.grPassword.TabIndex = 25
        Me.grPassword.TabStop = False
        Me.grPassword.Text = "Password"
        '
        'txt_Password
        '
        Me.txt_Password.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Password.EditValue = ""
        Me.txt_Password.Location = New System.Drawing.Point(24, 25)
        Me.txt_Password.Name = "txt_Password"
        Me.txt_Password.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Password.Properties.Appearance.Options.UseFont = True
        Me.txt_Password.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txt_Password.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_Password.Properties.UseSystemPasswordChar = True
        Me.txt_Password.Size = New System.Drawing.Size(398, 28)
        Me.txt_Password.TabIndex = 2
        Me.txt_Password.ToolTip = "Password"
        Me.txt_Password.ToolTipAnchor = DevExpress.Utils.ToolTipAnchor.Cursor
        Me.txt_Password.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.txt_Password.ToolTipTitle = "Inserire Password Accesso"
        '
        'GrNomeUtente
        '
        Me.GrNomeUtente.Controls.Add(Me.txt_login)
        Me.GrNomeUtente.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrNomeUtente.Location = New System.Drawing.Point(26, 250)
        Me.GrNomeUtente.Name = "GrNomeUtente"
        Me.GrNomeUtente.Padding = New System.Windows.Forms.Padding(21, 6, 6, 6)
        Me.GrNomeUtente.Size = New System.Drawing.Size(427, 64)
        Me.GrNomeUtente.TabIndex = 24
        Me.GrNomeUtente.TabStop = False
        Me.GrNomeUtente.Text = "Nome Utente"
        '
        'txt_login
        '
        Me.txt_login.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_login.EditValue = ""
        Me.txt_login.Location = New System.Drawing.Point(24, 29)
        Me.txt_login.Name = "txt_login"
        Me.txt_login.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_login.Properties.Appearance.Options.UseFont = True
        Me.txt_login.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txt_login.Size = New System.Drawing.Size(395, 28)
        Me.txt_login.TabIndex = 1
        Me.txt_login.ToolTip = "Inserire Nome Utente di Accesso"
        Me.txt_login.ToolTipAnchor = DevExpress.Utils.ToolTipAnchor.Cursor
        Me.txt_login.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.txt_login.ToolTipTitle = "Nome Utente"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.EditValue = CType(resources.GetObject("PictureEdit1.EditValue"), Object)
        Me.PictureEdit1.Location = New System.Drawing.Point(5, 4)
        Me.PictureEdit1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.AllowFocused = False
        Me.PictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Properties.ShowMenu = False
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit1.Size = New System.Drawing.Size(474, 99)
        Me.PictureEdit1.TabIndex = 10
        '
        'Page_CambiaPWD
        '
        Me.Page_CambiaPWD.Caption = "Page_CambiaPWD"
        Me.Page_CambiaPWD.Controls.Add(Me.Progress_InviaDati)
        Me.Page_CambiaPWD.Controls.Add(Me.Cmd_Esci_InviaDati)
        Me.Page_CambiaPWD.Controls.Add(Me.GroupBox4)
        Me.Page_CambiaPWD.Controls.Add(Me.Label_Assistenza_PgCambiaPWD)
        Me.Page_CambiaPWD.Controls.Add(Me.LabelInfoCambiaPassword)
        Me.Page_CambiaPWD.Controls.Add(Me.labelErrorCambiaPassword)
        Me.Page_CambiaPWD.Controls.Add(Me.Cmd_InviaCambiaPassword)
        Me.Page_CambiaPWD.Controls.Add(Me.GroupBox3)
        Me.Page_CambiaPWD.Controls.Add(Me.grPassword_Cambia)
        Me.Page_CambiaPWD.Controls.Add(Me.GrNomeUtente_Cambia)
        Me.Page_CambiaPWD.Controls.Add(Me.LabelControl1)
        Me.Page_CambiaPWD.Controls.Add(Me.PictureEdit2)
        Me.Page_CambiaPWD.Name = "Page_CambiaPWD"
        Me.Page_CambiaPWD.Size = New System.Drawing.Size(470, 759)
        '
        'Progress_InviaDati
        '
        Me.Progress_InviaDati.Location = New System.Drawing.Point(23, 642)
        Me.Progress_InviaDati.Name = "Progress_InviaDati"
        Me.Progress_InviaDati.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.Progress_InviaDati.Size = New System.Drawing.Size(426, 30)
        Me.Progress_InviaDati.TabIndex = 250
        Me.Progress_InviaDati.Visible = False
        '
        'Cmd_Esci_InviaDati
        '
        Me.Cmd_Esci_InviaDati.Appearance.BackColor = System.Drawing.Color.Crimson
        Me.Cmd_Esci_InviaDati.Appearance.BorderColor = System.Drawing.Color.White
        Me.Cmd_Esci_InviaDati.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Esci_InviaDati.Appearance.FontStyleDelta = System.Drawing.FontStyle.Italic
        Me.Cmd_Esci_InviaDati.Appearance.Options.UseBackColor = True
        Me.Cmd_Esci_InviaDati.Appearance.Options.UseBorderColor = True
        Me.Cmd_Esci_InviaDati.Appearance.Options.UseFont = True
        Me.Cmd_Esci_InviaDati.Appearance.Options.UseImage = True
        Me.Cmd_Esci_InviaDati.ImageOptions.SvgImage = CType(resources.GetObject("Cmd_Esci_InviaDati.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.Cmd_Esci_InviaDati.Location = New System.Drawing.Point(22, 572)
        Me.Cmd_Esci_InviaDati.Name = "Cmd_Esci_InviaDati"
        Me.Cmd_Esci_InviaDati.Size = New System.Drawing.Size(427, 64)
        Me.Cmd_Esci_InviaDati.TabIndex = 249
        Me.Cmd_Esci_InviaDati.TabStop = False
        Me.Cmd_Esci_InviaDati.Text = "ESCI"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txt_EmailRecupero_Conferma)
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(22, 438)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(21, 3, 3, 3)
        Me.GroupBox4.Size = New System.Drawing.Size(427, 64)
        Me.GroupBox4.TabIndex = 248
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Conferma Email Di Recupero"
        '
        'txt_EmailRecupero_Conferma
        '
        Me.txt_EmailRecupero_Conferma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_EmailRecupero_Conferma.EditValue = ""
        Me.txt_EmailRecupero_Conferma.Location = New System.Drawing.Point(21, 25)
        Me.txt_EmailRecupero_Conferma.Name = "txt_EmailRecupero_Conferma"
        Me.txt_EmailRecupero_Conferma.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_EmailRecupero_Conferma.Properties.Appearance.Options.UseFont = True
        Me.txt_EmailRecupero_Conferma.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txt_EmailRecupero_Conferma.Size = New System.Drawing.Size(395, 28)
        Me.txt_EmailRecupero_Conferma.TabIndex = 4
        Me.txt_EmailRecupero_Conferma.TabStop = False
        Me.txt_EmailRecupero_Conferma.ToolTip = "Conferma Mail Recupero"
        Me.txt_EmailRecupero_Conferma.ToolTipAnchor = DevExpress.Utils.ToolTipAnchor.Cursor
        Me.txt_EmailRecupero_Conferma.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.txt_EmailRecupero_Conferma.ToolTipTitle = "Confermare la Mail Di Recupero"
        '
        'Label_Assistenza_PgCambiaPWD
        '
        Me.Label_Assistenza_PgCambiaPWD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Assistenza_PgCambiaPWD.BackColor = System.Drawing.Color.White
        Me.Label_Assistenza_PgCambiaPWD.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_Assistenza_PgCambiaPWD.BackgroundStyle.BorderTopColor = System.Drawing.Color.White
        Me.Label_Assistenza_PgCambiaPWD.BackgroundStyle.BorderTopWidth = 1
        Me.Label_Assistenza_PgCambiaPWD.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_Assistenza_PgCambiaPWD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_Assistenza_PgCambiaPWD.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Assistenza_PgCambiaPWD.ForeColor = System.Drawing.Color.White
        Me.Label_Assistenza_PgCambiaPWD.Image = CType(resources.GetObject("Label_Assistenza_PgCambiaPWD.Image"), System.Drawing.Image)
        Me.Label_Assistenza_PgCambiaPWD.Location = New System.Drawing.Point(15, 716)
        Me.Label_Assistenza_PgCambiaPWD.Name = "Label_Assistenza_PgCambiaPWD"
        Me.Label_Assistenza_PgCambiaPWD.Size = New System.Drawing.Size(441, 41)
        Me.Label_Assistenza_PgCambiaPWD.TabIndex = 247
        Me.Label_Assistenza_PgCambiaPWD.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelInfoCambiaPassword
        '
        Me.LabelInfoCambiaPassword.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelInfoCambiaPassword.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInfoCambiaPassword.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.LabelInfoCambiaPassword.Appearance.Options.UseFont = True
        Me.LabelInfoCambiaPassword.Appearance.Options.UseForeColor = True
        Me.LabelInfoCambiaPassword.Appearance.Options.UseTextOptions = True
        Me.LabelInfoCambiaPassword.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelInfoCambiaPassword.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LabelInfoCambiaPassword.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelInfoCambiaPassword.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelInfoCambiaPassword.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftTop
        Me.LabelInfoCambiaPassword.ImageOptions.Alignment = System.Drawing.ContentAlignment.TopLeft
        Me.LabelInfoCambiaPassword.ImageOptions.ImageUri.Uri = "outlook%20inspired/walking"
        Me.LabelInfoCambiaPassword.Location = New System.Drawing.Point(22, 589)
        Me.LabelInfoCambiaPassword.Name = "LabelInfoCambiaPassword"
        Me.LabelInfoCambiaPassword.Size = New System.Drawing.Size(427, 170)
        Me.LabelInfoCambiaPassword.TabIndex = 33
        Me.LabelInfoCambiaPassword.Text = "labelControl1"
        Me.LabelInfoCambiaPassword.Visible = False
        '
        'labelErrorCambiaPassword
        '
        Me.labelErrorCambiaPassword.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labelErrorCambiaPassword.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelErrorCambiaPassword.Appearance.ForeColor = System.Drawing.Color.Red
        Me.labelErrorCambiaPassword.Appearance.Options.UseFont = True
        Me.labelErrorCambiaPassword.Appearance.Options.UseForeColor = True
        Me.labelErrorCambiaPassword.Appearance.Options.UseTextOptions = True
        Me.labelErrorCambiaPassword.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.labelErrorCambiaPassword.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.labelErrorCambiaPassword.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.labelErrorCambiaPassword.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.labelErrorCambiaPassword.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftTop
        Me.labelErrorCambiaPassword.ImageOptions.Alignment = System.Drawing.ContentAlignment.TopLeft
        Me.labelErrorCambiaPassword.ImageOptions.SvgImage = CType(resources.GetObject("labelErrorCambiaPassword.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.labelErrorCambiaPassword.Location = New System.Drawing.Point(22, 572)
        Me.labelErrorCambiaPassword.Name = "labelErrorCambiaPassword"
        Me.labelErrorCambiaPassword.Size = New System.Drawing.Size(427, 184)
        Me.labelErrorCambiaPassword.TabIndex = 32
        Me.labelErrorCambiaPassword.Text = "labelControl1"
        Me.labelErrorCambiaPassword.Visible = False
        '
        'Cmd_InviaCambiaPassword
        '
        Me.Cmd_InviaCambiaPassword.Appearance.BackColor = System.Drawing.Color.DodgerBlue
        Me.Cmd_InviaCambiaPassword.Appearance.BorderColor = System.Drawing.Color.White
        Me.Cmd_InviaCambiaPassword.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_InviaCambiaPassword.Appearance.FontStyleDelta = System.Drawing.FontStyle.Italic
        Me.Cmd_InviaCambiaPassword.Appearance.Options.UseBackColor = True
        Me.Cmd_InviaCambiaPassword.Appearance.Options.UseBorderColor = True
        Me.Cmd_InviaCambiaPassword.Appearance.Options.UseFont = True
        Me.Cmd_InviaCambiaPassword.Appearance.Options.UseImage = True
        Me.Cmd_InviaCambiaPassword.ImageOptions.SvgImage = CType(resources.GetObject("Cmd_InviaCambiaPassword.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.Cmd_InviaCambiaPassword.Location = New System.Drawing.Point(22, 502)
        Me.Cmd_InviaCambiaPassword.Name = "Cmd_InviaCambiaPassword"
        Me.Cmd_InviaCambiaPassword.Size = New System.Drawing.Size(427, 64)
        Me.Cmd_InviaCambiaPassword.TabIndex = 31
        Me.Cmd_InviaCambiaPassword.TabStop = False
        Me.Cmd_InviaCambiaPassword.Text = "INVIA DATI"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txt_EmailRecupero_Cambia)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(22, 368)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(21, 3, 3, 3)
        Me.GroupBox3.Size = New System.Drawing.Size(427, 64)
        Me.GroupBox3.TabIndex = 30
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Email Di Recupero"
        '
        'txt_EmailRecupero_Cambia
        '
        Me.txt_EmailRecupero_Cambia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_EmailRecupero_Cambia.EditValue = ""
        Me.txt_EmailRecupero_Cambia.Location = New System.Drawing.Point(21, 25)
        Me.txt_EmailRecupero_Cambia.Name = "txt_EmailRecupero_Cambia"
        Me.txt_EmailRecupero_Cambia.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_EmailRecupero_Cambia.Properties.Appearance.Options.UseFont = True
        Me.txt_EmailRecupero_Cambia.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txt_EmailRecupero_Cambia.Size = New System.Drawing.Size(395, 28)
        Me.txt_EmailRecupero_Cambia.TabIndex = 3
        Me.txt_EmailRecupero_Cambia.TabStop = False
        Me.txt_EmailRecupero_Cambia.ToolTip = "Mail Di Recupero"
        Me.txt_EmailRecupero_Cambia.ToolTipAnchor = DevExpress.Utils.ToolTipAnchor.Cursor
        Me.txt_EmailRecupero_Cambia.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.txt_EmailRecupero_Cambia.ToolTipTitle = "Inserire Mail Di Recupero Password"
        '
        'grPassword_Cambia
        '
        Me.grPassword_Cambia.Controls.Add(Me.txt_Conferma_password)
        Me.grPassword_Cambia.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grPassword_Cambia.Location = New System.Drawing.Point(22, 298)
        Me.grPassword_Cambia.Name = "grPassword_Cambia"
        Me.grPassword_Cambia.Padding = New System.Windows.Forms.Padding(21, 3, 3, 3)
        Me.grPassword_Cambia.Size = New System.Drawing.Size(427, 64)
        Me.grPassword_Cambia.TabIndex = 29
        Me.grPassword_Cambia.TabStop = False
        Me.grPassword_Cambia.Text = "Conferma Nuova Password"
        '
        'txt_Conferma_password
        '
        Me.txt_Conferma_password.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Conferma_password.EnterMoveNextControl = True
        Me.txt_Conferma_password.Location = New System.Drawing.Point(21, 29)
        Me.txt_Conferma_password.Name = "txt_Conferma_password"
        Me.txt_Conferma_password.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Conferma_password.Properties.Appearance.Options.UseFont = True
        Me.txt_Conferma_password.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.White
        Me.txt_Conferma_password.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txt_Conferma_password.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        EditorButtonImageOptions1.SvgImage = CType(resources.GetObject("EditorButtonImageOptions1.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.txt_Conferma_password.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, SerializableAppearanceObject5, "", "PWD", Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        CType(Me.txt_Conferma_password.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        CType(Me.txt_Conferma_password.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).UseSystemPasswordChar = True
        Me.txt_Conferma_password.Size = New System.Drawing.Size(395, 28)
        Me.txt_Conferma_password.TabIndex = 1
        Me.txt_Conferma_password.ToolTip = "Inserire Nuova Passwword"
        Me.txt_Conferma_password.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.txt_Conferma_password.ToolTipTitle = " Nuova Passwword"
        '
        'GrNomeUtente_Cambia
        '
        Me.GrNomeUtente_Cambia.Controls.Add(Me.txt_Nuova_Password)
        Me.GrNomeUtente_Cambia.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrNomeUtente_Cambia.Location = New System.Drawing.Point(22, 228)
        Me.GrNomeUtente_Cambia.Name = "GrNomeUtente_Cambia"
        Me.GrNomeUtente_Cambia.Padding = New System.Windows.Forms.Padding(21, 6, 6, 6)
        Me.GrNomeUtente_Cambia.Size = New System.Drawing.Size(427, 64)
        Me.GrNomeUtente_Cambia.TabIndex = 28
        Me.GrNomeUtente_Cambia.TabStop = False
        Me.GrNomeUtente_Cambia.Text = "Nuova Password"
        '
        'txt_Nuova_Password
        '
        Me.txt_Nuova_Password.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Nuova_Password.EnterMoveNextControl = True
        Me.txt_Nuova_Password.Location = New System.Drawing.Point(21, 27)
        Me.txt_Nuova_Password.Name = "txt_Nuova_Password"
        Me.txt_Nuova_Password.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Nuova_Password.Properties.Appearance.Options.UseFont = True
        Me.txt_Nuova_Password.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.White
        Me.txt_Nuova_Password.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txt_Nuova_Password.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        EditorButtonImageOptions2.SvgImage = CType(resources.GetObject("EditorButtonImageOptions2.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.txt_Nuova_Password.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, SerializableAppearanceObject9, "", "PWD", Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        CType(Me.txt_Nuova_Password.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        CType(Me.txt_Nuova_Password.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).UseSystemPasswordChar = True
        Me.txt_Nuova_Password.Size = New System.Drawing.Size(395, 28)
        Me.txt_Nuova_Password.TabIndex = 0
        Me.txt_Nuova_Password.ToolTip = "Inserire Nuova Passwword"
        Me.txt_Nuova_Password.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.txt_Nuova_Password.ToolTipTitle = " Nuova Passwword"
        '
        'LabelControl1
        '
        Me.LabelControl1.AllowHtmlString = True
        Me.LabelControl1.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.LabelControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl1.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LabelControl1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(22, 110)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(427, 112)
        Me.LabelControl1.TabIndex = 27
        Me.LabelControl1.Text = "È necessario personalizzare la password di accesso dell’utente Admin.<br>Inserisci" &
    " la nuova password e convalida (o cambia) la mail di recupero. "
        '
        'PictureEdit2
        '
        Me.PictureEdit2.EditValue = CType(resources.GetObject("PictureEdit2.EditValue"), Object)
        Me.PictureEdit2.Location = New System.Drawing.Point(-2, 4)
        Me.PictureEdit2.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureEdit2.Name = "PictureEdit2"
        Me.PictureEdit2.Properties.AllowFocused = False
        Me.PictureEdit2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit2.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit2.Properties.ShowMenu = False
        Me.PictureEdit2.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit2.Size = New System.Drawing.Size(474, 99)
        Me.PictureEdit2.TabIndex = 11
        '
        'Page_RecuperaPwd
        '
        Me.Page_RecuperaPwd.Caption = "Page_RecuperaPwd"
        Me.Page_RecuperaPwd.Controls.Add(Me.cmd_EsciRecuperoPassword)
        Me.Page_RecuperaPwd.Controls.Add(Me.cmdInviaRecuperoPassword)
        Me.Page_RecuperaPwd.Controls.Add(Me.GroupBox5)
        Me.Page_RecuperaPwd.Controls.Add(Me.LabelControl2)
        Me.Page_RecuperaPwd.Controls.Add(Me.PictureEdit3)
        Me.Page_RecuperaPwd.Name = "Page_RecuperaPwd"
        Me.Page_RecuperaPwd.Size = New System.Drawing.Size(470, 759)
        '
        'cmd_EsciRecuperoPassword
        '
        Me.cmd_EsciRecuperoPassword.Appearance.BackColor = System.Drawing.Color.Crimson
        Me.cmd_EsciRecuperoPassword.Appearance.BorderColor = System.Drawing.Color.White
        Me.cmd_EsciRecuperoPassword.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_EsciRecuperoPassword.Appearance.FontStyleDelta = System.Drawing.FontStyle.Italic
        Me.cmd_EsciRecuperoPassword.Appearance.Options.UseBackColor = True
        Me.cmd_EsciRecuperoPassword.Appearance.Options.UseBorderColor = True
        Me.cmd_EsciRecuperoPassword.Appearance.Options.UseFont = True
        Me.cmd_EsciRecuperoPassword.Appearance.Options.UseImage = True
        Me.cmd_EsciRecuperoPassword.ImageOptions.SvgImage = CType(resources.GetObject("cmd_EsciRecuperoPassword.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmd_EsciRecuperoPassword.Location = New System.Drawing.Point(24, 325)
        Me.cmd_EsciRecuperoPassword.Name = "cmd_EsciRecuperoPassword"
        Me.cmd_EsciRecuperoPassword.Size = New System.Drawing.Size(427, 64)
        Me.cmd_EsciRecuperoPassword.TabIndex = 254
        Me.cmd_EsciRecuperoPassword.TabStop = False
        Me.cmd_EsciRecuperoPassword.Text = "ESCI"
        '
        'cmdInviaRecuperoPassword
        '
        Me.cmdInviaRecuperoPassword.Appearance.BackColor = System.Drawing.Color.DodgerBlue
        Me.cmdInviaRecuperoPassword.Appearance.BorderColor = System.Drawing.Color.White
        Me.cmdInviaRecuperoPassword.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInviaRecuperoPassword.Appearance.FontStyleDelta = System.Drawing.FontStyle.Italic
        Me.cmdInviaRecuperoPassword.Appearance.Options.UseBackColor = True
        Me.cmdInviaRecuperoPassword.Appearance.Options.UseBorderColor = True
        Me.cmdInviaRecuperoPassword.Appearance.Options.UseFont = True
        Me.cmdInviaRecuperoPassword.Appearance.Options.UseImage = True
        Me.cmdInviaRecuperoPassword.ImageOptions.SvgImage = CType(resources.GetObject("cmdInviaRecuperoPassword.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdInviaRecuperoPassword.Location = New System.Drawing.Point(24, 255)
        Me.cmdInviaRecuperoPassword.Name = "cmdInviaRecuperoPassword"
        Me.cmdInviaRecuperoPassword.Size = New System.Drawing.Size(427, 64)
        Me.cmdInviaRecuperoPassword.TabIndex = 253
        Me.cmdInviaRecuperoPassword.TabStop = False
        Me.cmdInviaRecuperoPassword.Text = "INVIA DATI"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Text_EmailRecuperaPassword)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(24, 185)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(21, 3, 3, 3)
        Me.GroupBox5.Size = New System.Drawing.Size(427, 64)
        Me.GroupBox5.TabIndex = 252
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Email Di Recupero"
        '
        'Text_EmailRecuperaPassword
        '
        Me.Text_EmailRecuperaPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_EmailRecuperaPassword.EditValue = ""
        Me.Text_EmailRecuperaPassword.EnterMoveNextControl = True
        Me.Text_EmailRecuperaPassword.Location = New System.Drawing.Point(21, 25)
        Me.Text_EmailRecuperaPassword.Name = "Text_EmailRecuperaPassword"
        Me.Text_EmailRecuperaPassword.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_EmailRecuperaPassword.Properties.Appearance.Options.UseFont = True
        Me.Text_EmailRecuperaPassword.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.Text_EmailRecuperaPassword.Size = New System.Drawing.Size(398, 28)
        Me.Text_EmailRecuperaPassword.TabIndex = 3
        Me.Text_EmailRecuperaPassword.TabStop = False
        Me.Text_EmailRecuperaPassword.ToolTip = "Mail Di Recupero"
        Me.Text_EmailRecuperaPassword.ToolTipAnchor = DevExpress.Utils.ToolTipAnchor.Cursor
        Me.Text_EmailRecuperaPassword.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.Text_EmailRecuperaPassword.ToolTipTitle = "Inserire Mail Di Recupero Password"
        '
        'LabelControl2
        '
        Me.LabelControl2.AllowHtmlString = True
        Me.LabelControl2.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.LabelControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl2.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LabelControl2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(24, 106)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(427, 73)
        Me.LabelControl2.TabIndex = 251
        Me.LabelControl2.Text = "Inserisci L'email Di recupero che hai fornito in fase di registrazione e clicca <" &
    "b>INVIA DATI</b>"
        '
        'PictureEdit3
        '
        Me.PictureEdit3.EditValue = CType(resources.GetObject("PictureEdit3.EditValue"), Object)
        Me.PictureEdit3.Location = New System.Drawing.Point(0, 0)
        Me.PictureEdit3.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureEdit3.Name = "PictureEdit3"
        Me.PictureEdit3.Properties.AllowFocused = False
        Me.PictureEdit3.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit3.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit3.Properties.ShowMenu = False
        Me.PictureEdit3.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit3.Size = New System.Drawing.Size(474, 99)
        Me.PictureEdit3.TabIndex = 250
        '
        'picture_SPLASH
        '
        Me.picture_SPLASH.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picture_SPLASH.Image = CType(resources.GetObject("picture_SPLASH.Image"), System.Drawing.Image)
        Me.picture_SPLASH.Location = New System.Drawing.Point(481, 2)
        Me.picture_SPLASH.Name = "picture_SPLASH"
        Me.picture_SPLASH.Size = New System.Drawing.Size(737, 759)
        Me.picture_SPLASH.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picture_SPLASH.TabIndex = 17
        Me.picture_SPLASH.TabStop = False
        '
        'label_VER_Client
        '
        Me.label_VER_Client.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label_VER_Client.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.label_VER_Client.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.label_VER_Client.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_VER_Client.Appearance.ForeColor = System.Drawing.Color.White
        Me.label_VER_Client.Appearance.Options.UseBackColor = True
        Me.label_VER_Client.Appearance.Options.UseFont = True
        Me.label_VER_Client.Appearance.Options.UseForeColor = True
        Me.label_VER_Client.Appearance.Options.UseTextOptions = True
        Me.label_VER_Client.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.label_VER_Client.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.label_VER_Client.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.label_VER_Client.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.label_VER_Client.Location = New System.Drawing.Point(481, 731)
        Me.label_VER_Client.Name = "label_VER_Client"
        Me.label_VER_Client.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.label_VER_Client.Size = New System.Drawing.Size(712, 33)
        Me.label_VER_Client.TabIndex = 18
        Me.label_VER_Client.Text = "Versione Client : 3.0.0.0 Del 04/08/2021"
        '
        'Frm_Splash
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1197, 768)
        Me.Controls.Add(Me.label_VER_Client)
        Me.Controls.Add(Me.picture_SPLASH)
        Me.Controls.Add(Me.Main_Frame)
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Name = "Frm_Splash"
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.Text = "Frm_Splash"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Main_Frame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Main_Frame.ResumeLayout(False)
        Me.Page_Splash.ResumeLayout(False)
        CType(Me.peLogo_Pg1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Page_Accesso.ResumeLayout(False)
        CType(Me.Link_recuperaPWD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Progress_Login.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.Switch_SyncroGaltadex.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Text_AnnoSociale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grPassword.ResumeLayout(False)
        CType(Me.txt_Password.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrNomeUtente.ResumeLayout(False)
        CType(Me.txt_login.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Page_CambiaPWD.ResumeLayout(False)
        CType(Me.Progress_InviaDati.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.txt_EmailRecupero_Conferma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.txt_EmailRecupero_Cambia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grPassword_Cambia.ResumeLayout(False)
        CType(Me.txt_Conferma_password.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrNomeUtente_Cambia.ResumeLayout(False)
        CType(Me.txt_Nuova_Password.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Page_RecuperaPwd.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.Text_EmailRecuperaPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picture_SPLASH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
