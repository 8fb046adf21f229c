<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_StampeStatistiche_Esporta
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Forms
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_StampeStatistiche_Esporta))
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.TabEsportazione = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel()
        Me.ck_SubAgente = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_Combinazione = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cmd_DeselezionaTutti = New DevComponents.DotNetBar.ButtonX()
        Me.cmd_SelezionaTutti = New DevComponents.DotNetBar.ButtonX()
        Me.Cmd_InvertiSelezione = New DevComponents.DotNetBar.ButtonX()
        Me.ck_tipologia = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_ANNO = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_DaAcquistare = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_NUOVAADOZIONE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelinfoFoglioColonne = New DevComponents.DotNetBar.LabelX()
        Me.ck_consigliato = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_NUMALUNNI = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_classe = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_sezione = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_Prezzo = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_EDITORE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_titolo = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_Autore = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_CodIsbn = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_Materia = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_Provincia = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_comune = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_Cap = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_indirizzo = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_NomeScuola = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_CodSCuola = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.TabFogli = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.dgvRisultato = New EvteRio.Windows.iGridLib.iGrid()
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.cmdIndietroFoglio = New DevComponents.DotNetBar.ButtonX()
        Me.cmdAvantiFogli = New DevComponents.DotNetBar.ButtonX()
        Me.cmdEsportaElenco = New DevComponents.DotNetBar.ButtonX()
        Me.OpenFileDialogCsv = New System.Windows.Forms.OpenFileDialog()
        Me.WaitManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.CALRIRIA.ObtaFen.WaitForm), True, True)
        CType(Me.TabEsportazione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEsportazione.SuspendLayout()
        Me.TabControlPanel4.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        CType(Me.dgvRisultato, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdEsci
        '
        Me.cmdEsci.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEsci.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.cmdEsci.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsci.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdEsci.HoverImage = CType(resources.GetObject("cmdEsci.HoverImage"), System.Drawing.Image)
        Me.cmdEsci.Image = CType(resources.GetObject("cmdEsci.Image"), System.Drawing.Image)
        Me.cmdEsci.ImageTextSpacing = 5
        Me.cmdEsci.Location = New System.Drawing.Point(799, 519)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(167, 50)
        Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdEsci.TabIndex = 111
        Me.cmdEsci.TabStop = False
        Me.cmdEsci.Text = "ESCI"
        Me.cmdEsci.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
        '
        'TabEsportazione
        '
        Me.TabEsportazione.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabEsportazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TabEsportazione.CanReorderTabs = True
        Me.TabEsportazione.Controls.Add(Me.TabControlPanel4)
        Me.TabEsportazione.Controls.Add(Me.TabControlPanel2)
        Me.TabEsportazione.ForeColor = System.Drawing.Color.Black
        Me.TabEsportazione.Location = New System.Drawing.Point(0, 0)
        Me.TabEsportazione.Name = "TabEsportazione"
        Me.TabEsportazione.SelectedTabFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TabEsportazione.SelectedTabIndex = 0
        Me.TabEsportazione.Size = New System.Drawing.Size(966, 513)
        Me.TabEsportazione.Style = DevComponents.DotNetBar.eTabStripStyle.SimulatedTheme
        Me.TabEsportazione.TabIndex = 207
        Me.TabEsportazione.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabEsportazione.Tabs.Add(Me.TabFogli)
        Me.TabEsportazione.Tabs.Add(Me.TabItem2)
        Me.TabEsportazione.TabsVisible = False
        Me.TabEsportazione.Text = "TabControl1"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.ck_SubAgente)
        Me.TabControlPanel4.Controls.Add(Me.Ck_Combinazione)
        Me.TabControlPanel4.Controls.Add(Me.cmd_DeselezionaTutti)
        Me.TabControlPanel4.Controls.Add(Me.cmd_SelezionaTutti)
        Me.TabControlPanel4.Controls.Add(Me.Cmd_InvertiSelezione)
        Me.TabControlPanel4.Controls.Add(Me.ck_tipologia)
        Me.TabControlPanel4.Controls.Add(Me.CK_ANNO)
        Me.TabControlPanel4.Controls.Add(Me.ck_DaAcquistare)
        Me.TabControlPanel4.Controls.Add(Me.CK_NUOVAADOZIONE)
        Me.TabControlPanel4.Controls.Add(Me.LabelinfoFoglioColonne)
        Me.TabControlPanel4.Controls.Add(Me.ck_consigliato)
        Me.TabControlPanel4.Controls.Add(Me.CK_NUMALUNNI)
        Me.TabControlPanel4.Controls.Add(Me.ck_classe)
        Me.TabControlPanel4.Controls.Add(Me.ck_sezione)
        Me.TabControlPanel4.Controls.Add(Me.ck_Prezzo)
        Me.TabControlPanel4.Controls.Add(Me.CK_EDITORE)
        Me.TabControlPanel4.Controls.Add(Me.ck_titolo)
        Me.TabControlPanel4.Controls.Add(Me.ck_Autore)
        Me.TabControlPanel4.Controls.Add(Me.ck_CodIsbn)
        Me.TabControlPanel4.Controls.Add(Me.Ck_Materia)
        Me.TabControlPanel4.Controls.Add(Me.ck_Provincia)
        Me.TabControlPanel4.Controls.Add(Me.Ck_comune)
        Me.TabControlPanel4.Controls.Add(Me.ck_Cap)
        Me.TabControlPanel4.Controls.Add(Me.ck_indirizzo)
        Me.TabControlPanel4.Controls.Add(Me.ck_NomeScuola)
        Me.TabControlPanel4.Controls.Add(Me.ck_CodSCuola)
        Me.TabControlPanel4.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 27)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(966, 486)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.White
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 4
        Me.TabControlPanel4.TabItem = Me.TabFogli
        '
        'ck_SubAgente
        '
        Me.ck_SubAgente.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ck_SubAgente.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_SubAgente.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_SubAgente.Location = New System.Drawing.Point(250, 254)
        Me.ck_SubAgente.Name = "ck_SubAgente"
        Me.ck_SubAgente.Size = New System.Drawing.Size(237, 22)
        Me.ck_SubAgente.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ck_SubAgente.TabIndex = 258
        Me.ck_SubAgente.Text = "Sub Agente"
        Me.ck_SubAgente.TextColor = System.Drawing.Color.Red
        '
        'Ck_Combinazione
        '
        Me.Ck_Combinazione.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Ck_Combinazione.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Combinazione.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck_Combinazione.Location = New System.Drawing.Point(5, 221)
        Me.Ck_Combinazione.Name = "Ck_Combinazione"
        Me.Ck_Combinazione.Size = New System.Drawing.Size(237, 22)
        Me.Ck_Combinazione.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.Ck_Combinazione.TabIndex = 261
        Me.Ck_Combinazione.Tag = "combinazione"
        Me.Ck_Combinazione.Text = "Combinazione"
        Me.Ck_Combinazione.TextColor = System.Drawing.Color.Red
        '
        'cmd_DeselezionaTutti
        '
        Me.cmd_DeselezionaTutti.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_DeselezionaTutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_DeselezionaTutti.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.cmd_DeselezionaTutti.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_DeselezionaTutti.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_DeselezionaTutti.HoverImage = CType(resources.GetObject("cmd_DeselezionaTutti.HoverImage"), System.Drawing.Image)
        Me.cmd_DeselezionaTutti.Image = CType(resources.GetObject("cmd_DeselezionaTutti.Image"), System.Drawing.Image)
        Me.cmd_DeselezionaTutti.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmd_DeselezionaTutti.ImageTextSpacing = 2
        Me.cmd_DeselezionaTutti.Location = New System.Drawing.Point(787, 131)
        Me.cmd_DeselezionaTutti.Name = "cmd_DeselezionaTutti"
        Me.cmd_DeselezionaTutti.Padding = New System.Windows.Forms.Padding(0, 0, 50, 0)
        Me.cmd_DeselezionaTutti.Size = New System.Drawing.Size(165, 37)
        Me.cmd_DeselezionaTutti.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmd_DeselezionaTutti.TabIndex = 260
        Me.cmd_DeselezionaTutti.TabStop = False
        Me.cmd_DeselezionaTutti.Text = "Deseleziona Tutti"
        Me.cmd_DeselezionaTutti.TextColor = System.Drawing.Color.Red
        '
        'cmd_SelezionaTutti
        '
        Me.cmd_SelezionaTutti.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_SelezionaTutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_SelezionaTutti.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.cmd_SelezionaTutti.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_SelezionaTutti.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_SelezionaTutti.HoverImage = CType(resources.GetObject("cmd_SelezionaTutti.HoverImage"), System.Drawing.Image)
        Me.cmd_SelezionaTutti.Image = CType(resources.GetObject("cmd_SelezionaTutti.Image"), System.Drawing.Image)
        Me.cmd_SelezionaTutti.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmd_SelezionaTutti.ImageTextSpacing = 2
        Me.cmd_SelezionaTutti.Location = New System.Drawing.Point(787, 87)
        Me.cmd_SelezionaTutti.Name = "cmd_SelezionaTutti"
        Me.cmd_SelezionaTutti.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.cmd_SelezionaTutti.Size = New System.Drawing.Size(165, 37)
        Me.cmd_SelezionaTutti.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmd_SelezionaTutti.TabIndex = 259
        Me.cmd_SelezionaTutti.TabStop = False
        Me.cmd_SelezionaTutti.Text = "Seleziona Tutti"
        Me.cmd_SelezionaTutti.TextColor = System.Drawing.SystemColors.Highlight
        '
        'Cmd_InvertiSelezione
        '
        Me.Cmd_InvertiSelezione.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Cmd_InvertiSelezione.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Cmd_InvertiSelezione.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.Cmd_InvertiSelezione.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_InvertiSelezione.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.Cmd_InvertiSelezione.HoverImage = CType(resources.GetObject("Cmd_InvertiSelezione.HoverImage"), System.Drawing.Image)
        Me.Cmd_InvertiSelezione.Image = CType(resources.GetObject("Cmd_InvertiSelezione.Image"), System.Drawing.Image)
        Me.Cmd_InvertiSelezione.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.Cmd_InvertiSelezione.ImageTextSpacing = 10
        Me.Cmd_InvertiSelezione.Location = New System.Drawing.Point(787, 44)
        Me.Cmd_InvertiSelezione.Name = "Cmd_InvertiSelezione"
        Me.Cmd_InvertiSelezione.Size = New System.Drawing.Size(165, 37)
        Me.Cmd_InvertiSelezione.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Cmd_InvertiSelezione.TabIndex = 258
        Me.Cmd_InvertiSelezione.TabStop = False
        Me.Cmd_InvertiSelezione.Text = "Inverti Selezione"
        Me.Cmd_InvertiSelezione.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.Cmd_InvertiSelezione.TextColor = System.Drawing.SystemColors.Highlight
        '
        'ck_tipologia
        '
        Me.ck_tipologia.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ck_tipologia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_tipologia.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_tipologia.Location = New System.Drawing.Point(250, 221)
        Me.ck_tipologia.Name = "ck_tipologia"
        Me.ck_tipologia.Size = New System.Drawing.Size(237, 22)
        Me.ck_tipologia.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ck_tipologia.TabIndex = 257
        Me.ck_tipologia.Text = "Tipologia"
        Me.ck_tipologia.TextColor = System.Drawing.Color.Red
        '
        'CK_ANNO
        '
        Me.CK_ANNO.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.CK_ANNO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_ANNO.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_ANNO.Location = New System.Drawing.Point(250, 193)
        Me.CK_ANNO.Name = "CK_ANNO"
        Me.CK_ANNO.Size = New System.Drawing.Size(237, 22)
        Me.CK_ANNO.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CK_ANNO.TabIndex = 256
        Me.CK_ANNO.Tag = "AnnoAdo"
        Me.CK_ANNO.Text = "Anno Adozione"
        Me.CK_ANNO.TextColor = System.Drawing.Color.Red
        '
        'ck_DaAcquistare
        '
        Me.ck_DaAcquistare.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ck_DaAcquistare.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_DaAcquistare.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_DaAcquistare.Location = New System.Drawing.Point(250, 162)
        Me.ck_DaAcquistare.Name = "ck_DaAcquistare"
        Me.ck_DaAcquistare.Size = New System.Drawing.Size(237, 22)
        Me.ck_DaAcquistare.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ck_DaAcquistare.TabIndex = 255
        Me.ck_DaAcquistare.Tag = "DaAcquistare"
        Me.ck_DaAcquistare.Text = "Da Acquistare"
        Me.ck_DaAcquistare.TextColor = System.Drawing.Color.Red
        '
        'CK_NUOVAADOZIONE
        '
        Me.CK_NUOVAADOZIONE.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.CK_NUOVAADOZIONE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_NUOVAADOZIONE.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_NUOVAADOZIONE.Location = New System.Drawing.Point(250, 131)
        Me.CK_NUOVAADOZIONE.Name = "CK_NUOVAADOZIONE"
        Me.CK_NUOVAADOZIONE.Size = New System.Drawing.Size(237, 22)
        Me.CK_NUOVAADOZIONE.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CK_NUOVAADOZIONE.TabIndex = 254
        Me.CK_NUOVAADOZIONE.Tag = "NuovaAdozione"
        Me.CK_NUOVAADOZIONE.Text = "Nuova Adozione"
        Me.CK_NUOVAADOZIONE.TextColor = System.Drawing.Color.Red
        '
        'LabelinfoFoglioColonne
        '
        Me.LabelinfoFoglioColonne.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelinfoFoglioColonne.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelinfoFoglioColonne.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelinfoFoglioColonne.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.LabelinfoFoglioColonne.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelinfoFoglioColonne.BackgroundStyle.BorderTopColor = System.Drawing.Color.Navy
        Me.LabelinfoFoglioColonne.BackgroundStyle.BorderTopWidth = 1
        Me.LabelinfoFoglioColonne.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelinfoFoglioColonne.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelinfoFoglioColonne.ForeColor = System.Drawing.Color.Navy
        Me.LabelinfoFoglioColonne.Image = CType(resources.GetObject("LabelinfoFoglioColonne.Image"), System.Drawing.Image)
        Me.LabelinfoFoglioColonne.Location = New System.Drawing.Point(5, 10)
        Me.LabelinfoFoglioColonne.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelinfoFoglioColonne.Name = "LabelinfoFoglioColonne"
        Me.LabelinfoFoglioColonne.Size = New System.Drawing.Size(940, 27)
        Me.LabelinfoFoglioColonne.TabIndex = 253
        Me.LabelinfoFoglioColonne.Text = "SELEZIONARE I CAMPI DA INSERIRE NEL FOGLIO DI ESPORTAZIONE"
        Me.LabelinfoFoglioColonne.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelinfoFoglioColonne.WordWrap = True
        '
        'ck_consigliato
        '
        Me.ck_consigliato.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ck_consigliato.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_consigliato.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_consigliato.Location = New System.Drawing.Point(250, 100)
        Me.ck_consigliato.Name = "ck_consigliato"
        Me.ck_consigliato.Size = New System.Drawing.Size(237, 22)
        Me.ck_consigliato.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ck_consigliato.TabIndex = 252
        Me.ck_consigliato.Tag = "Consigliato"
        Me.ck_consigliato.Text = "Consigliato"
        Me.ck_consigliato.TextColor = System.Drawing.Color.Red
        '
        'CK_NUMALUNNI
        '
        Me.CK_NUMALUNNI.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.CK_NUMALUNNI.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_NUMALUNNI.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_NUMALUNNI.Location = New System.Drawing.Point(250, 69)
        Me.CK_NUMALUNNI.Name = "CK_NUMALUNNI"
        Me.CK_NUMALUNNI.Size = New System.Drawing.Size(237, 22)
        Me.CK_NUMALUNNI.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CK_NUMALUNNI.TabIndex = 251
        Me.CK_NUMALUNNI.Tag = "Alunni"
        Me.CK_NUMALUNNI.Text = "Alunni"
        Me.CK_NUMALUNNI.TextColor = System.Drawing.Color.Red
        '
        'ck_classe
        '
        Me.ck_classe.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ck_classe.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_classe.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_classe.Location = New System.Drawing.Point(5, 437)
        Me.ck_classe.Name = "ck_classe"
        Me.ck_classe.Size = New System.Drawing.Size(237, 22)
        Me.ck_classe.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ck_classe.TabIndex = 250
        Me.ck_classe.Tag = "Classe"
        Me.ck_classe.Text = "Classe"
        Me.ck_classe.TextColor = System.Drawing.Color.Red
        '
        'ck_sezione
        '
        Me.ck_sezione.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ck_sezione.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_sezione.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_sezione.Location = New System.Drawing.Point(250, 38)
        Me.ck_sezione.Name = "ck_sezione"
        Me.ck_sezione.Size = New System.Drawing.Size(237, 22)
        Me.ck_sezione.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ck_sezione.TabIndex = 249
        Me.ck_sezione.Tag = "Sezione"
        Me.ck_sezione.Text = "Sezione"
        Me.ck_sezione.TextColor = System.Drawing.Color.Red
        '
        'ck_Prezzo
        '
        Me.ck_Prezzo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ck_Prezzo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_Prezzo.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_Prezzo.Location = New System.Drawing.Point(5, 409)
        Me.ck_Prezzo.Name = "ck_Prezzo"
        Me.ck_Prezzo.Size = New System.Drawing.Size(237, 22)
        Me.ck_Prezzo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ck_Prezzo.TabIndex = 248
        Me.ck_Prezzo.Tag = "Prezzo"
        Me.ck_Prezzo.Text = "Prezzo"
        Me.ck_Prezzo.TextColor = System.Drawing.Color.Red
        '
        'CK_EDITORE
        '
        Me.CK_EDITORE.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.CK_EDITORE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_EDITORE.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_EDITORE.Location = New System.Drawing.Point(5, 378)
        Me.CK_EDITORE.Name = "CK_EDITORE"
        Me.CK_EDITORE.Size = New System.Drawing.Size(237, 22)
        Me.CK_EDITORE.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CK_EDITORE.TabIndex = 247
        Me.CK_EDITORE.Tag = "Editore"
        Me.CK_EDITORE.Text = "Editore"
        Me.CK_EDITORE.TextColor = System.Drawing.Color.Red
        '
        'ck_titolo
        '
        Me.ck_titolo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ck_titolo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_titolo.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_titolo.Location = New System.Drawing.Point(5, 347)
        Me.ck_titolo.Name = "ck_titolo"
        Me.ck_titolo.Size = New System.Drawing.Size(237, 22)
        Me.ck_titolo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ck_titolo.TabIndex = 246
        Me.ck_titolo.Tag = "Titolo"
        Me.ck_titolo.Text = "Titolo"
        Me.ck_titolo.TextColor = System.Drawing.Color.Red
        '
        'ck_Autore
        '
        Me.ck_Autore.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ck_Autore.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_Autore.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_Autore.Location = New System.Drawing.Point(5, 316)
        Me.ck_Autore.Name = "ck_Autore"
        Me.ck_Autore.Size = New System.Drawing.Size(237, 22)
        Me.ck_Autore.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ck_Autore.TabIndex = 245
        Me.ck_Autore.Tag = "Autore"
        Me.ck_Autore.Text = "Autore"
        Me.ck_Autore.TextColor = System.Drawing.Color.Red
        '
        'ck_CodIsbn
        '
        Me.ck_CodIsbn.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ck_CodIsbn.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_CodIsbn.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_CodIsbn.Location = New System.Drawing.Point(5, 285)
        Me.ck_CodIsbn.Name = "ck_CodIsbn"
        Me.ck_CodIsbn.Size = New System.Drawing.Size(237, 22)
        Me.ck_CodIsbn.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ck_CodIsbn.TabIndex = 244
        Me.ck_CodIsbn.Tag = "ISBN"
        Me.ck_CodIsbn.Text = "ISBN"
        Me.ck_CodIsbn.TextColor = System.Drawing.Color.Red
        '
        'Ck_Materia
        '
        Me.Ck_Materia.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Ck_Materia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Materia.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck_Materia.Location = New System.Drawing.Point(5, 254)
        Me.Ck_Materia.Name = "Ck_Materia"
        Me.Ck_Materia.Size = New System.Drawing.Size(237, 22)
        Me.Ck_Materia.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.Ck_Materia.TabIndex = 243
        Me.Ck_Materia.Tag = "Materia"
        Me.Ck_Materia.Text = "Materia"
        Me.Ck_Materia.TextColor = System.Drawing.Color.Red
        '
        'ck_Provincia
        '
        Me.ck_Provincia.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ck_Provincia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_Provincia.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_Provincia.Location = New System.Drawing.Point(5, 193)
        Me.ck_Provincia.Name = "ck_Provincia"
        Me.ck_Provincia.Size = New System.Drawing.Size(237, 22)
        Me.ck_Provincia.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ck_Provincia.TabIndex = 242
        Me.ck_Provincia.Tag = "Provincia"
        Me.ck_Provincia.Text = "Provincia"
        Me.ck_Provincia.TextColor = System.Drawing.Color.Red
        '
        'Ck_comune
        '
        Me.Ck_comune.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Ck_comune.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_comune.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck_comune.Location = New System.Drawing.Point(5, 162)
        Me.Ck_comune.Name = "Ck_comune"
        Me.Ck_comune.Size = New System.Drawing.Size(237, 22)
        Me.Ck_comune.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.Ck_comune.TabIndex = 241
        Me.Ck_comune.Tag = "Comune"
        Me.Ck_comune.Text = "Comune"
        Me.Ck_comune.TextColor = System.Drawing.Color.Red
        '
        'ck_Cap
        '
        Me.ck_Cap.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ck_Cap.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_Cap.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_Cap.Location = New System.Drawing.Point(5, 131)
        Me.ck_Cap.Name = "ck_Cap"
        Me.ck_Cap.Size = New System.Drawing.Size(237, 22)
        Me.ck_Cap.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ck_Cap.TabIndex = 240
        Me.ck_Cap.Tag = "Indirizzo"
        Me.ck_Cap.Text = "Cap"
        Me.ck_Cap.TextColor = System.Drawing.Color.Red
        '
        'ck_indirizzo
        '
        Me.ck_indirizzo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ck_indirizzo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_indirizzo.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_indirizzo.Location = New System.Drawing.Point(5, 100)
        Me.ck_indirizzo.Name = "ck_indirizzo"
        Me.ck_indirizzo.Size = New System.Drawing.Size(237, 22)
        Me.ck_indirizzo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ck_indirizzo.TabIndex = 239
        Me.ck_indirizzo.Text = "Indirizzo"
        Me.ck_indirizzo.TextColor = System.Drawing.Color.Red
        '
        'ck_NomeScuola
        '
        Me.ck_NomeScuola.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ck_NomeScuola.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_NomeScuola.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_NomeScuola.Location = New System.Drawing.Point(5, 69)
        Me.ck_NomeScuola.Name = "ck_NomeScuola"
        Me.ck_NomeScuola.Size = New System.Drawing.Size(237, 22)
        Me.ck_NomeScuola.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ck_NomeScuola.TabIndex = 238
        Me.ck_NomeScuola.Tag = "NomeScuola"
        Me.ck_NomeScuola.Text = "Denominazione Scuola"
        Me.ck_NomeScuola.TextColor = System.Drawing.Color.Red
        '
        'ck_CodSCuola
        '
        Me.ck_CodSCuola.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ck_CodSCuola.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_CodSCuola.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_CodSCuola.Location = New System.Drawing.Point(5, 38)
        Me.ck_CodSCuola.Name = "ck_CodSCuola"
        Me.ck_CodSCuola.Size = New System.Drawing.Size(237, 22)
        Me.ck_CodSCuola.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ck_CodSCuola.TabIndex = 237
        Me.ck_CodSCuola.Tag = "CodScuola"
        Me.ck_CodSCuola.Text = "Codice Meccanografico"
        Me.ck_CodSCuola.TextColor = System.Drawing.Color.Red
        '
        'TabFogli
        '
        Me.TabFogli.AttachedControl = Me.TabControlPanel4
        Me.TabFogli.Name = "TabFogli"
        Me.TabFogli.Text = "Campi"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.LabelX1)
        Me.TabControlPanel2.Controls.Add(Me.dgvRisultato)
        Me.TabControlPanel2.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 27)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(966, 486)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.White
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 2
        Me.TabControlPanel2.TabItem = Me.TabItem2
        '
        'LabelX1
        '
        Me.LabelX1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX1.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.LabelX1.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX1.BackgroundStyle.BorderTopColor = System.Drawing.Color.Navy
        Me.LabelX1.BackgroundStyle.BorderTopWidth = 1
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.Navy
        Me.LabelX1.Image = CType(resources.GetObject("LabelX1.Image"), System.Drawing.Image)
        Me.LabelX1.Location = New System.Drawing.Point(5, 5)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(957, 27)
        Me.LabelX1.TabIndex = 263
        Me.LabelX1.Text = "RISULTATO "
        Me.LabelX1.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelX1.WordWrap = True
        '
        'dgvRisultato
        '
        Me.dgvRisultato.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvRisultato.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.StyleManager
        Me.dgvRisultato.BackColorEvenRows = System.Drawing.Color.White
        Me.dgvRisultato.BackColorOddRows = System.Drawing.Color.White
        Me.dgvRisultato.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.dgvRisultato.BorderColor = System.Drawing.Color.Blue
        Me.dgvRisultato.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Etched3D
        Me.dgvRisultato.DefaultAutoGroupRow.Expanded = False
        Me.dgvRisultato.DefaultAutoGroupRow.Height = 21
        Me.dgvRisultato.DefaultRow.Height = 21
        Me.dgvRisultato.DefaultRow.NormalCellHeight = 21
        Me.dgvRisultato.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvRisultato.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.StyleManager
        Me.dgvRisultato.Header.Height = 22
        Me.dgvRisultato.LayoutObject.Flags = CType(((((((EvteRio.Windows.iGridLib.iGLayoutFlags.CantDragColumn _
                    Or EvteRio.Windows.iGridLib.iGLayoutFlags.CantSortColumn) _
                    Or EvteRio.Windows.iGridLib.iGLayoutFlags.CantSwapColumn) _
                    Or EvteRio.Windows.iGridLib.iGLayoutFlags.ColMove) _
                    Or EvteRio.Windows.iGridLib.iGLayoutFlags.GroupTextSerializeText) _
                    Or EvteRio.Windows.iGridLib.iGLayoutFlags.GroupTextSpaces) _
                    Or EvteRio.Windows.iGridLib.iGLayoutFlags.UseColOrder), EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.dgvRisultato.Location = New System.Drawing.Point(0, 40)
        Me.dgvRisultato.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvRisultato.Name = "dgvRisultato"
        Me.dgvRisultato.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.StyleManager
        Me.dgvRisultato.RowHeader.Width = 30
        Me.dgvRisultato.RowMode = True
        Me.dgvRisultato.RowModeHasCurCell = True
        Me.dgvRisultato.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.All
        Me.dgvRisultato.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.StyleManager
        Me.dgvRisultato.ScrollGroupRows = True
        Me.dgvRisultato.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvRisultato.SelCellsForeColor = System.Drawing.Color.Navy
        Me.dgvRisultato.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.dgvRisultato.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvRisultato.SelRowsForeColor = System.Drawing.Color.Navy
        Me.dgvRisultato.SingleClickEdit = True
        Me.dgvRisultato.Size = New System.Drawing.Size(961, 442)
        Me.dgvRisultato.TabIndex = 262
        Me.dgvRisultato.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.dgvRisultato.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.dgvRisultato.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.dgvRisultato.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.BeforeThumb, EvteRio.Windows.iGridLib.iGActions.GoFarFirstRow, -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.BeforeThumb, EvteRio.Windows.iGridLib.iGActions.GoFarLastRow, -1, "Vai All'ultima Riga", True, Nothing)})
        Me.dgvRisultato.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Always
        '
        'TabItem2
        '
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "Risultato"
        '
        'cmdIndietroFoglio
        '
        Me.cmdIndietroFoglio.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdIndietroFoglio.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdIndietroFoglio.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.cmdIndietroFoglio.Enabled = False
        Me.cmdIndietroFoglio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIndietroFoglio.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdIndietroFoglio.HoverImage = CType(resources.GetObject("cmdIndietroFoglio.HoverImage"), System.Drawing.Image)
        Me.cmdIndietroFoglio.Image = CType(resources.GetObject("cmdIndietroFoglio.Image"), System.Drawing.Image)
        Me.cmdIndietroFoglio.ImageTextSpacing = 4
        Me.cmdIndietroFoglio.Location = New System.Drawing.Point(-2, 519)
        Me.cmdIndietroFoglio.Name = "cmdIndietroFoglio"
        Me.cmdIndietroFoglio.Size = New System.Drawing.Size(132, 50)
        Me.cmdIndietroFoglio.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdIndietroFoglio.TabIndex = 239
        Me.cmdIndietroFoglio.Text = "INDIETRO"
        Me.cmdIndietroFoglio.TextColor = System.Drawing.Color.Navy
        Me.cmdIndietroFoglio.Tooltip = "Clicca per Tornare alla sezione di Settaggi"
        '
        'cmdAvantiFogli
        '
        Me.cmdAvantiFogli.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdAvantiFogli.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAvantiFogli.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.cmdAvantiFogli.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAvantiFogli.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdAvantiFogli.HoverImage = CType(resources.GetObject("cmdAvantiFogli.HoverImage"), System.Drawing.Image)
        Me.cmdAvantiFogli.Image = CType(resources.GetObject("cmdAvantiFogli.Image"), System.Drawing.Image)
        Me.cmdAvantiFogli.ImageTextSpacing = 4
        Me.cmdAvantiFogli.Location = New System.Drawing.Point(136, 519)
        Me.cmdAvantiFogli.Name = "cmdAvantiFogli"
        Me.cmdAvantiFogli.Size = New System.Drawing.Size(136, 50)
        Me.cmdAvantiFogli.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdAvantiFogli.TabIndex = 222
        Me.cmdAvantiFogli.Text = "AVANTI"
        Me.cmdAvantiFogli.TextColor = System.Drawing.Color.Navy
        Me.cmdAvantiFogli.Tooltip = "Clicca per selezionare il File Excel Da importare "
        '
        'cmdEsportaElenco
        '
        Me.cmdEsportaElenco.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEsportaElenco.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEsportaElenco.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.cmdEsportaElenco.Enabled = False
        Me.cmdEsportaElenco.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsportaElenco.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdEsportaElenco.HoverImage = CType(resources.GetObject("cmdEsportaElenco.HoverImage"), System.Drawing.Image)
        Me.cmdEsportaElenco.Image = CType(resources.GetObject("cmdEsportaElenco.Image"), System.Drawing.Image)
        Me.cmdEsportaElenco.ImageTextSpacing = 10
        Me.cmdEsportaElenco.Location = New System.Drawing.Point(621, 519)
        Me.cmdEsportaElenco.Name = "cmdEsportaElenco"
        Me.cmdEsportaElenco.Size = New System.Drawing.Size(167, 50)
        Me.cmdEsportaElenco.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdEsportaElenco.TabIndex = 278
        Me.cmdEsportaElenco.TabStop = False
        Me.cmdEsportaElenco.Text = "Esporta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Elenco"
        Me.cmdEsportaElenco.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdEsportaElenco.TextColor = System.Drawing.SystemColors.Highlight
        '
        'OpenFileDialogCsv
        '
        Me.OpenFileDialogCsv.CheckFileExists = False
        Me.OpenFileDialogCsv.DefaultExt = "csv"
        Me.OpenFileDialogCsv.Filter = "File di Excel (*.csv)|*.csv|Tutti i file (*.*)|*.*"
        Me.OpenFileDialogCsv.Title = "Salva come..."
        '
        'WaitManager
        '
        Me.WaitManager.ClosingDelay = 500
        '
        'Frm_StampeStatistiche_Esporta
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(967, 571)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdEsportaElenco)
        Me.Controls.Add(Me.cmdIndietroFoglio)
        Me.Controls.Add(Me.cmdEsci)
        Me.Controls.Add(Me.cmdAvantiFogli)
        Me.Controls.Add(Me.TabEsportazione)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_StampeStatistiche_Esporta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_StampeStatistiche_Esporta"
        CType(Me.TabEsportazione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEsportazione.ResumeLayout(False)
        Me.TabControlPanel4.ResumeLayout(False)
        Me.TabControlPanel2.ResumeLayout(False)
        CType(Me.dgvRisultato, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents dgvRisultato As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents OpenFileDialogCsv As System.Windows.Forms.OpenFileDialog
    Private WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
    Private WithEvents TabEsportazione As DevComponents.DotNetBar.TabControl
    Private WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Private WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Private WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Private WithEvents TabFogli As DevComponents.DotNetBar.TabItem
    Private WithEvents cmdIndietroFoglio As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmdAvantiFogli As DevComponents.DotNetBar.ButtonX
    Private WithEvents ck_tipologia As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CK_ANNO As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_DaAcquistare As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CK_NUOVAADOZIONE As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents LabelinfoFoglioColonne As DevComponents.DotNetBar.LabelX
    Private WithEvents ck_consigliato As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CK_NUMALUNNI As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_classe As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_sezione As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_Prezzo As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CK_EDITORE As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_titolo As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_Autore As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_CodIsbn As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Materia As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_Provincia As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_comune As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_Cap As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_indirizzo As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_NomeScuola As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_CodSCuola As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Private WithEvents cmdEsportaElenco As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmd_DeselezionaTutti As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmd_SelezionaTutti As DevComponents.DotNetBar.ButtonX
    Private WithEvents Cmd_InvertiSelezione As DevComponents.DotNetBar.ButtonX
    Private WithEvents Ck_Combinazione As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_SubAgente As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents WaitManager As DevExpress.XtraSplashScreen.SplashScreenManager
End Class
