Partial Class Frm_Anagrafica_Add
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Anagrafica_Add))
        Me.IGridMappaCol5CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.IGridMappaCol5ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGridOrarioCol0CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.IGridOrarioCol0ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGridOrarioCol1CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.IGridOrarioCol1ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGridOrarioCol2CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.IGridOrarioCol2ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGridOrarioCol3CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.IGridOrarioCol3ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGridMappaCol6CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.IGridMappaCol6ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGridOrarioCol4CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.fDropDownListMaterie = New EvteRio.Windows.iGridLib.iGDropDownList()
        Me.IGridOrarioCol4ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.tab_ControlloDoc = New DevComponents.DotNetBar.TabControl()
        Me.TabControlDatianagrafici = New DevComponents.DotNetBar.TabControlPanel()
        Me.SLE_Presidenza = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txtNome = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX()
        Me.Txtcognome = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.txtCodMeccanografico = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.Text_TipoTelefono2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.Text_TipoTelefono1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Text_Email = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.TxtTelefono2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.TxtTelefono1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.Label_infoDAtianagrafici = New DevComponents.DotNetBar.LabelX()
        Me.Text_iNDIRIZZO = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.Text_Cap = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.Text_Provincia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Text_Comune = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.Text_CodiceFiscale = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.Ck_Donna = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_uomo = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Text_Note = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.Txt_TitoloDocenti = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmdAddTitoloDocenti = New DevComponents.DotNetBar.ButtonX()
        Me.ComboTitoloDocenti = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.Text_Denominazione = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label_RicercaProvincia = New DevComponents.DotNetBar.LabelX()
        Me.TabItemDAtiAnagrafici = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlCattedra = New DevComponents.DotNetBar.TabControlPanel()
        Me.SLE_Cattedra = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ButtonDel_TutteLeClassi = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonDelClasse = New DevComponents.DotNetBar.ButtonX()
        Me.cmdAbbinaMappa = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonAddClasse = New DevComponents.DotNetBar.ButtonX()
        Me.IGridMappa = New EvteRio.Windows.iGridLib.iGrid()
        Me.Line2 = New DevComponents.DotNetBar.Controls.Line()
        Me.LabelXCattedra = New DevComponents.DotNetBar.LabelX()
        Me.Label_InfoCattedra = New DevComponents.DotNetBar.LabelX()
        Me.TabItemCattedre = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.Panel_orario = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX32 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX31 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX30 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX29 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX()
        Me.txtSab7 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSab6 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSab5 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSab4 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSab3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSab2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSab1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtVen7 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtVen6 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtVen5 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtVen4 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtVen3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtVen2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtVen1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtGio7 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtGio6 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtGio5 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtGio4 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtGio3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtGio2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtGio1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtmer7 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtmer6 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtmer5 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtmer4 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtmer3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtmer2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtmer1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtmar7 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtmar6 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtmar5 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtmar4 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtmar3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtmar2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtmar1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtlun7 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtlun6 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtlun5 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtlun4 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtlun3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtlun2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Txtlun1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.CmdCancellaIstituto = New DevComponents.DotNetBar.ButtonX()
        Me.CmdAddNuovoIstituto = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.dgvIstituti = New EvteRio.Windows.iGridLib.iGrid()
        Me.Line1 = New DevComponents.DotNetBar.Controls.Line()
        Me.ComboGiornoLibero = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Combo_NO = New DevComponents.Editors.ComboItem()
        Me.Combo_LUN = New DevComponents.Editors.ComboItem()
        Me.Combo_MAR = New DevComponents.Editors.ComboItem()
        Me.Combo_MER = New DevComponents.Editors.ComboItem()
        Me.Combo_GIO = New DevComponents.Editors.ComboItem()
        Me.Combo_VEN = New DevComponents.Editors.ComboItem()
        Me.Combo_SAB = New DevComponents.Editors.ComboItem()
        Me.LabelGiornoLibero = New DevComponents.DotNetBar.LabelX()
        Me.Label_InfoOrePlessi = New DevComponents.DotNetBar.LabelX()
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel()
        Me.TabItemOrePlessi = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel()
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.CmdSalva = New DevComponents.DotNetBar.ButtonX()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.LABEL_PER_ALNEREL = New DevComponents.DotNetBar.LabelX()
        Me.Label_UsoEsclusivo = New DevComponents.DotNetBar.LabelX()
        Me.WaitManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm), True, True)
        CType(Me.tab_ControlloDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_ControlloDoc.SuspendLayout()
        Me.TabControlDatianagrafici.SuspendLayout()
        CType(Me.SLE_Presidenza.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlCattedra.SuspendLayout()
        CType(Me.SLE_Cattedra.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridMappa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel2.SuspendLayout()
        Me.Panel_orario.SuspendLayout()
        CType(Me.dgvIstituti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IGridOrarioCol2CellStyle
        '
        Me.IGridOrarioCol2CellStyle.EmptyStringAs = EvteRio.Windows.iGridLib.iGEmptyStringAs.NullString
        '
        'IGridOrarioCol3CellStyle
        '
        Me.IGridOrarioCol3CellStyle.EmptyStringAs = EvteRio.Windows.iGridLib.iGEmptyStringAs.NullString
        '
        'IGridOrarioCol4CellStyle
        '
        Me.IGridOrarioCol4CellStyle.DropDownControl = Me.fDropDownListMaterie
        '
        'fDropDownListMaterie
        '
        Me.fDropDownListMaterie.MaxVisibleRowCount = 100
        '
        'tab_ControlloDoc
        '
        Me.tab_ControlloDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tab_ControlloDoc.BackColor = System.Drawing.Color.White
        Me.tab_ControlloDoc.CanReorderTabs = True
        Me.tab_ControlloDoc.Controls.Add(Me.TabControlDatianagrafici)
        Me.tab_ControlloDoc.Controls.Add(Me.TabControlCattedra)
        Me.tab_ControlloDoc.Controls.Add(Me.TabControlPanel2)
        Me.tab_ControlloDoc.Controls.Add(Me.TabControlPanel4)
        Me.tab_ControlloDoc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tab_ControlloDoc.ForeColor = System.Drawing.Color.Black
        Me.tab_ControlloDoc.Location = New System.Drawing.Point(2, -1)
        Me.tab_ControlloDoc.Name = "tab_ControlloDoc"
        Me.tab_ControlloDoc.SelectedTabFont = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        Me.tab_ControlloDoc.SelectedTabIndex = 0
        Me.tab_ControlloDoc.Size = New System.Drawing.Size(780, 492)
        Me.tab_ControlloDoc.Style = DevComponents.DotNetBar.eTabStripStyle.Office2010BackstageBlack
        Me.tab_ControlloDoc.TabIndex = 0
        Me.tab_ControlloDoc.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FitContainer
        Me.tab_ControlloDoc.Tabs.Add(Me.TabItemDAtiAnagrafici)
        Me.tab_ControlloDoc.Tabs.Add(Me.TabItemCattedre)
        Me.tab_ControlloDoc.Tabs.Add(Me.TabItemOrePlessi)
        Me.tab_ControlloDoc.Tabs.Add(Me.TabItem2)
        Me.tab_ControlloDoc.Text = "TabControl1"
        '
        'TabControlDatianagrafici
        '
        Me.TabControlDatianagrafici.Controls.Add(Me.SLE_Presidenza)
        Me.TabControlDatianagrafici.Controls.Add(Me.txtNome)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX33)
        Me.TabControlDatianagrafici.Controls.Add(Me.Txtcognome)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX15)
        Me.TabControlDatianagrafici.Controls.Add(Me.txtCodMeccanografico)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX19)
        Me.TabControlDatianagrafici.Controls.Add(Me.Text_TipoTelefono2)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX14)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX13)
        Me.TabControlDatianagrafici.Controls.Add(Me.Text_TipoTelefono1)
        Me.TabControlDatianagrafici.Controls.Add(Me.Text_Email)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX12)
        Me.TabControlDatianagrafici.Controls.Add(Me.TxtTelefono2)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX11)
        Me.TabControlDatianagrafici.Controls.Add(Me.TxtTelefono1)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX10)
        Me.TabControlDatianagrafici.Controls.Add(Me.Label_infoDAtianagrafici)
        Me.TabControlDatianagrafici.Controls.Add(Me.Text_iNDIRIZZO)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX8)
        Me.TabControlDatianagrafici.Controls.Add(Me.Text_Cap)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX7)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX6)
        Me.TabControlDatianagrafici.Controls.Add(Me.Text_Provincia)
        Me.TabControlDatianagrafici.Controls.Add(Me.Text_Comune)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX5)
        Me.TabControlDatianagrafici.Controls.Add(Me.Text_CodiceFiscale)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX4)
        Me.TabControlDatianagrafici.Controls.Add(Me.Ck_Donna)
        Me.TabControlDatianagrafici.Controls.Add(Me.ck_uomo)
        Me.TabControlDatianagrafici.Controls.Add(Me.Text_Note)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX3)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX2)
        Me.TabControlDatianagrafici.Controls.Add(Me.Txt_TitoloDocenti)
        Me.TabControlDatianagrafici.Controls.Add(Me.cmdAddTitoloDocenti)
        Me.TabControlDatianagrafici.Controls.Add(Me.ComboTitoloDocenti)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX1)
        Me.TabControlDatianagrafici.Controls.Add(Me.Text_Denominazione)
        Me.TabControlDatianagrafici.Controls.Add(Me.Label_RicercaProvincia)
        Me.TabControlDatianagrafici.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlDatianagrafici.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlDatianagrafici.Location = New System.Drawing.Point(0, 30)
        Me.TabControlDatianagrafici.Name = "TabControlDatianagrafici"
        Me.TabControlDatianagrafici.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlDatianagrafici.Size = New System.Drawing.Size(780, 462)
        '
        '
        '
        Me.TabControlDatianagrafici.Style.BackColor1.Color = System.Drawing.Color.White
        Me.TabControlDatianagrafici.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlDatianagrafici.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.TabControlDatianagrafici.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left _
            Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlDatianagrafici.Style.GradientAngle = 90
        Me.TabControlDatianagrafici.TabIndex = 1
        Me.TabControlDatianagrafici.TabItem = Me.TabItemDAtiAnagrafici
        '
        'SLE_Presidenza
        '
        Me.SLE_Presidenza.EditValue = ""
        Me.SLE_Presidenza.EnterMoveNextControl = True
        Me.SLE_Presidenza.Location = New System.Drawing.Point(328, 38)
        Me.SLE_Presidenza.Name = "SLE_Presidenza"
        Me.SLE_Presidenza.Properties.AllowMouseWheel = False
        Me.SLE_Presidenza.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.SLE_Presidenza.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SLE_Presidenza.Properties.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.SLE_Presidenza.Properties.Appearance.Options.UseFont = True
        Me.SLE_Presidenza.Properties.Appearance.Options.UseForeColor = True
        EditorButtonImageOptions1.ImageUri.Uri = "outlook%20inspired/about"
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.SLE_Presidenza.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Clicca per Annullare il Filtro", "DEL", Nothing, DevExpress.Utils.ToolTipAnchor.[Object])})
        Me.SLE_Presidenza.Properties.NullText = "-- Effettuare una Selezione --"
        Me.SLE_Presidenza.Properties.PopupView = Me.GridView1
        Me.SLE_Presidenza.Size = New System.Drawing.Size(444, 24)
        Me.SLE_Presidenza.TabIndex = 1
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'txtNome
        '
        Me.txtNome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNome.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtNome.Border.Class = "TextBoxBorder"
        Me.txtNome.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNome.ButtonCustom.Image = CType(resources.GetObject("txtNome.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtNome.ButtonCustom.Tooltip = ""
        Me.txtNome.ButtonCustom.Visible = True
        Me.txtNome.ButtonCustom2.Tooltip = ""
        Me.txtNome.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNome.DisabledBackColor = System.Drawing.Color.White
        Me.txtNome.FocusHighlightEnabled = True
        Me.txtNome.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNome.ForeColor = System.Drawing.Color.Black
        Me.txtNome.HideSelection = False
        Me.txtNome.Location = New System.Drawing.Point(173, 97)
        Me.txtNome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(602, 26)
        Me.txtNome.TabIndex = 3
        Me.txtNome.WatermarkColor = System.Drawing.Color.Gray
        Me.txtNome.WatermarkText = "Nome Docente"
        '
        'LabelX33
        '
        Me.LabelX33.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX33.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX33.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX33.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX33.Image = CType(resources.GetObject("LabelX33.Image"), System.Drawing.Image)
        Me.LabelX33.Location = New System.Drawing.Point(11, 97)
        Me.LabelX33.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX33.Name = "LabelX33"
        Me.LabelX33.PaddingRight = 2
        Me.LabelX33.Size = New System.Drawing.Size(153, 22)
        Me.LabelX33.TabIndex = 256
        Me.LabelX33.Text = "Nome"
        Me.LabelX33.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Txtcognome
        '
        Me.Txtcognome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtcognome.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtcognome.Border.Class = "TextBoxBorder"
        Me.Txtcognome.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Txtcognome.ButtonCustom.Image = CType(resources.GetObject("Txtcognome.ButtonCustom.Image"), System.Drawing.Image)
        Me.Txtcognome.ButtonCustom.Tooltip = ""
        Me.Txtcognome.ButtonCustom.Visible = True
        Me.Txtcognome.ButtonCustom2.Tooltip = ""
        Me.Txtcognome.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtcognome.DisabledBackColor = System.Drawing.Color.White
        Me.Txtcognome.FocusHighlightEnabled = True
        Me.Txtcognome.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtcognome.ForeColor = System.Drawing.Color.Black
        Me.Txtcognome.HideSelection = False
        Me.Txtcognome.Location = New System.Drawing.Point(173, 69)
        Me.Txtcognome.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtcognome.Name = "Txtcognome"
        Me.Txtcognome.Size = New System.Drawing.Size(602, 26)
        Me.Txtcognome.TabIndex = 2
        Me.Txtcognome.WatermarkColor = System.Drawing.Color.Gray
        Me.Txtcognome.WatermarkText = "Cognome Docente"
        '
        'LabelX15
        '
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX15.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX15.Image = CType(resources.GetObject("LabelX15.Image"), System.Drawing.Image)
        Me.LabelX15.Location = New System.Drawing.Point(15, 70)
        Me.LabelX15.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.PaddingRight = 2
        Me.LabelX15.Size = New System.Drawing.Size(153, 22)
        Me.LabelX15.TabIndex = 254
        Me.LabelX15.Text = "Cognome"
        Me.LabelX15.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtCodMeccanografico
        '
        Me.txtCodMeccanografico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCodMeccanografico.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCodMeccanografico.Border.Class = "TextBoxBorder"
        Me.txtCodMeccanografico.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCodMeccanografico.ButtonCustom.Tooltip = ""
        Me.txtCodMeccanografico.ButtonCustom2.Image = CType(resources.GetObject("txtCodMeccanografico.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtCodMeccanografico.ButtonCustom2.Tooltip = ""
        Me.txtCodMeccanografico.ButtonCustom2.Visible = True
        Me.txtCodMeccanografico.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodMeccanografico.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodMeccanografico.FocusHighlightEnabled = True
        Me.txtCodMeccanografico.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodMeccanografico.ForeColor = System.Drawing.Color.Black
        Me.txtCodMeccanografico.HideSelection = False
        Me.txtCodMeccanografico.Location = New System.Drawing.Point(173, 37)
        Me.txtCodMeccanografico.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodMeccanografico.MaxLength = 10
        Me.txtCodMeccanografico.Name = "txtCodMeccanografico"
        Me.txtCodMeccanografico.ReadOnly = True
        Me.txtCodMeccanografico.Size = New System.Drawing.Size(148, 26)
        Me.txtCodMeccanografico.TabIndex = 0
        Me.txtCodMeccanografico.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX19
        '
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX19.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX19.Image = CType(resources.GetObject("LabelX19.Image"), System.Drawing.Image)
        Me.LabelX19.Location = New System.Drawing.Point(12, 39)
        Me.LabelX19.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.PaddingRight = 2
        Me.LabelX19.Size = New System.Drawing.Size(153, 22)
        Me.LabelX19.TabIndex = 250
        Me.LabelX19.Text = "Istituto Principale"
        Me.LabelX19.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Text_TipoTelefono2
        '
        Me.Text_TipoTelefono2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Text_TipoTelefono2.Border.Class = "TextBoxBorder"
        Me.Text_TipoTelefono2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Text_TipoTelefono2.ButtonCustom.Image = CType(resources.GetObject("Text_TipoTelefono2.ButtonCustom.Image"), System.Drawing.Image)
        Me.Text_TipoTelefono2.ButtonCustom.Tooltip = ""
        Me.Text_TipoTelefono2.ButtonCustom.Visible = True
        Me.Text_TipoTelefono2.ButtonCustom2.Image = CType(resources.GetObject("Text_TipoTelefono2.ButtonCustom2.Image"), System.Drawing.Image)
        Me.Text_TipoTelefono2.ButtonCustom2.Tooltip = ""
        Me.Text_TipoTelefono2.ButtonCustom2.Visible = True
        Me.Text_TipoTelefono2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Text_TipoTelefono2.DisabledBackColor = System.Drawing.Color.White
        Me.Text_TipoTelefono2.FocusHighlightEnabled = True
        Me.Text_TipoTelefono2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_TipoTelefono2.ForeColor = System.Drawing.Color.Black
        Me.Text_TipoTelefono2.HideSelection = False
        Me.Text_TipoTelefono2.Location = New System.Drawing.Point(414, 335)
        Me.Text_TipoTelefono2.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_TipoTelefono2.MaxLength = 50
        Me.Text_TipoTelefono2.Name = "Text_TipoTelefono2"
        Me.Text_TipoTelefono2.Size = New System.Drawing.Size(362, 26)
        Me.Text_TipoTelefono2.TabIndex = 15
        Me.Text_TipoTelefono2.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX14
        '
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX14.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX14.Image = CType(resources.GetObject("LabelX14.Image"), System.Drawing.Image)
        Me.LabelX14.Location = New System.Drawing.Point(330, 335)
        Me.LabelX14.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.PaddingRight = 2
        Me.LabelX14.Size = New System.Drawing.Size(77, 26)
        Me.LabelX14.TabIndex = 186
        Me.LabelX14.Text = "Tipo2"
        Me.LabelX14.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX13
        '
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX13.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX13.Image = CType(resources.GetObject("LabelX13.Image"), System.Drawing.Image)
        Me.LabelX13.Location = New System.Drawing.Point(330, 306)
        Me.LabelX13.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.PaddingRight = 2
        Me.LabelX13.Size = New System.Drawing.Size(77, 26)
        Me.LabelX13.TabIndex = 185
        Me.LabelX13.Text = "Tipo1"
        Me.LabelX13.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Text_TipoTelefono1
        '
        Me.Text_TipoTelefono1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Text_TipoTelefono1.Border.Class = "TextBoxBorder"
        Me.Text_TipoTelefono1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Text_TipoTelefono1.ButtonCustom.Image = CType(resources.GetObject("Text_TipoTelefono1.ButtonCustom.Image"), System.Drawing.Image)
        Me.Text_TipoTelefono1.ButtonCustom.Tooltip = ""
        Me.Text_TipoTelefono1.ButtonCustom.Visible = True
        Me.Text_TipoTelefono1.ButtonCustom2.Image = CType(resources.GetObject("Text_TipoTelefono1.ButtonCustom2.Image"), System.Drawing.Image)
        Me.Text_TipoTelefono1.ButtonCustom2.Tooltip = ""
        Me.Text_TipoTelefono1.ButtonCustom2.Visible = True
        Me.Text_TipoTelefono1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Text_TipoTelefono1.DisabledBackColor = System.Drawing.Color.White
        Me.Text_TipoTelefono1.FocusHighlightEnabled = True
        Me.Text_TipoTelefono1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_TipoTelefono1.ForeColor = System.Drawing.Color.Black
        Me.Text_TipoTelefono1.HideSelection = False
        Me.Text_TipoTelefono1.Location = New System.Drawing.Point(414, 306)
        Me.Text_TipoTelefono1.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_TipoTelefono1.MaxLength = 50
        Me.Text_TipoTelefono1.Name = "Text_TipoTelefono1"
        Me.Text_TipoTelefono1.Size = New System.Drawing.Size(362, 26)
        Me.Text_TipoTelefono1.TabIndex = 13
        Me.Text_TipoTelefono1.WatermarkColor = System.Drawing.Color.Gray
        '
        'Text_Email
        '
        Me.Text_Email.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Email.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Text_Email.Border.Class = "TextBoxBorder"
        Me.Text_Email.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Text_Email.ButtonCustom.Image = CType(resources.GetObject("Text_Email.ButtonCustom.Image"), System.Drawing.Image)
        Me.Text_Email.ButtonCustom.Tooltip = ""
        Me.Text_Email.ButtonCustom.Visible = True
        Me.Text_Email.ButtonCustom2.Tooltip = ""
        Me.Text_Email.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Text_Email.DisabledBackColor = System.Drawing.Color.White
        Me.Text_Email.FocusHighlightEnabled = True
        Me.Text_Email.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Email.ForeColor = System.Drawing.Color.Black
        Me.Text_Email.HideSelection = False
        Me.Text_Email.Location = New System.Drawing.Point(172, 367)
        Me.Text_Email.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_Email.MaxLength = 100
        Me.Text_Email.Name = "Text_Email"
        Me.Text_Email.Size = New System.Drawing.Size(604, 26)
        Me.Text_Email.TabIndex = 16
        Me.Text_Email.WatermarkColor = System.Drawing.Color.Gray
        Me.Text_Email.WatermarkText = "Inserire indirizzi Emai (in caso di piu indirizzi dividerli con la VIRGOLA)"
        '
        'LabelX12
        '
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX12.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX12.Image = CType(resources.GetObject("LabelX12.Image"), System.Drawing.Image)
        Me.LabelX12.Location = New System.Drawing.Point(13, 367)
        Me.LabelX12.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.PaddingRight = 2
        Me.LabelX12.Size = New System.Drawing.Size(153, 22)
        Me.LabelX12.TabIndex = 182
        Me.LabelX12.Text = "Indirizzo Email"
        Me.LabelX12.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'TxtTelefono2
        '
        Me.TxtTelefono2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtTelefono2.Border.Class = "TextBoxBorder"
        Me.TxtTelefono2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtTelefono2.ButtonCustom.Image = CType(resources.GetObject("TxtTelefono2.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtTelefono2.ButtonCustom.Tooltip = ""
        Me.TxtTelefono2.ButtonCustom.Visible = True
        Me.TxtTelefono2.ButtonCustom2.Tooltip = ""
        Me.TxtTelefono2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTelefono2.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTelefono2.FocusHighlightEnabled = True
        Me.TxtTelefono2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTelefono2.ForeColor = System.Drawing.Color.Black
        Me.TxtTelefono2.HideSelection = False
        Me.TxtTelefono2.Location = New System.Drawing.Point(172, 335)
        Me.TxtTelefono2.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTelefono2.MaxLength = 20
        Me.TxtTelefono2.Name = "TxtTelefono2"
        Me.TxtTelefono2.Size = New System.Drawing.Size(151, 26)
        Me.TxtTelefono2.TabIndex = 14
        Me.TxtTelefono2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtTelefono2.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX11
        '
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX11.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX11.Image = CType(resources.GetObject("LabelX11.Image"), System.Drawing.Image)
        Me.LabelX11.Location = New System.Drawing.Point(13, 337)
        Me.LabelX11.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.PaddingRight = 2
        Me.LabelX11.Size = New System.Drawing.Size(153, 22)
        Me.LabelX11.TabIndex = 180
        Me.LabelX11.Text = "Telefono 2"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'TxtTelefono1
        '
        Me.TxtTelefono1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtTelefono1.Border.Class = "TextBoxBorder"
        Me.TxtTelefono1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtTelefono1.ButtonCustom.Image = CType(resources.GetObject("TxtTelefono1.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtTelefono1.ButtonCustom.Tooltip = ""
        Me.TxtTelefono1.ButtonCustom.Visible = True
        Me.TxtTelefono1.ButtonCustom2.Tooltip = ""
        Me.TxtTelefono1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTelefono1.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTelefono1.FocusHighlightEnabled = True
        Me.TxtTelefono1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTelefono1.ForeColor = System.Drawing.Color.Black
        Me.TxtTelefono1.HideSelection = False
        Me.TxtTelefono1.Location = New System.Drawing.Point(173, 306)
        Me.TxtTelefono1.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTelefono1.MaxLength = 20
        Me.TxtTelefono1.Name = "TxtTelefono1"
        Me.TxtTelefono1.Size = New System.Drawing.Size(149, 26)
        Me.TxtTelefono1.TabIndex = 12
        Me.TxtTelefono1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtTelefono1.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX10
        '
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX10.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX10.Image = CType(resources.GetObject("LabelX10.Image"), System.Drawing.Image)
        Me.LabelX10.Location = New System.Drawing.Point(13, 307)
        Me.LabelX10.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.PaddingRight = 2
        Me.LabelX10.Size = New System.Drawing.Size(153, 22)
        Me.LabelX10.TabIndex = 178
        Me.LabelX10.Text = "Telefono 1"
        Me.LabelX10.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Label_infoDAtianagrafici
        '
        Me.Label_infoDAtianagrafici.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_infoDAtianagrafici.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_infoDAtianagrafici.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_infoDAtianagrafici.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.Label_infoDAtianagrafici.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_infoDAtianagrafici.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_infoDAtianagrafici.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_infoDAtianagrafici.ForeColor = System.Drawing.Color.Navy
        Me.Label_infoDAtianagrafici.Image = CType(resources.GetObject("Label_infoDAtianagrafici.Image"), System.Drawing.Image)
        Me.Label_infoDAtianagrafici.Location = New System.Drawing.Point(11, 5)
        Me.Label_infoDAtianagrafici.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_infoDAtianagrafici.Name = "Label_infoDAtianagrafici"
        Me.Label_infoDAtianagrafici.PaddingRight = 2
        Me.Label_infoDAtianagrafici.Size = New System.Drawing.Size(764, 26)
        Me.Label_infoDAtianagrafici.TabIndex = 177
        Me.Label_infoDAtianagrafici.Text = "Inserire Informazioni Professionali rispetto al nominativo. Cliccare Cattedra e O" & _
    "ra e Plessi per completare "
        Me.Label_infoDAtianagrafici.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'Text_iNDIRIZZO
        '
        Me.Text_iNDIRIZZO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_iNDIRIZZO.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Text_iNDIRIZZO.Border.Class = "TextBoxBorder"
        Me.Text_iNDIRIZZO.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Text_iNDIRIZZO.ButtonCustom.Image = CType(resources.GetObject("Text_iNDIRIZZO.ButtonCustom.Image"), System.Drawing.Image)
        Me.Text_iNDIRIZZO.ButtonCustom.Tooltip = ""
        Me.Text_iNDIRIZZO.ButtonCustom.Visible = True
        Me.Text_iNDIRIZZO.ButtonCustom2.Tooltip = ""
        Me.Text_iNDIRIZZO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Text_iNDIRIZZO.DisabledBackColor = System.Drawing.Color.White
        Me.Text_iNDIRIZZO.FocusHighlightEnabled = True
        Me.Text_iNDIRIZZO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_iNDIRIZZO.ForeColor = System.Drawing.Color.Black
        Me.Text_iNDIRIZZO.HideSelection = False
        Me.Text_iNDIRIZZO.Location = New System.Drawing.Point(173, 275)
        Me.Text_iNDIRIZZO.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_iNDIRIZZO.Name = "Text_iNDIRIZZO"
        Me.Text_iNDIRIZZO.Size = New System.Drawing.Size(603, 26)
        Me.Text_iNDIRIZZO.TabIndex = 11
        Me.Text_iNDIRIZZO.WatermarkColor = System.Drawing.Color.Gray
        Me.Text_iNDIRIZZO.WatermarkText = "inserire indirizzo di riferimento"
        '
        'LabelX8
        '
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX8.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX8.Image = CType(resources.GetObject("LabelX8.Image"), System.Drawing.Image)
        Me.LabelX8.Location = New System.Drawing.Point(13, 277)
        Me.LabelX8.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.PaddingRight = 2
        Me.LabelX8.Size = New System.Drawing.Size(153, 22)
        Me.LabelX8.TabIndex = 175
        Me.LabelX8.Text = "Indirizzo"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Text_Cap
        '
        Me.Text_Cap.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Cap.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Text_Cap.Border.Class = "TextBoxBorder"
        Me.Text_Cap.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Text_Cap.ButtonCustom.Image = CType(resources.GetObject("Text_Cap.ButtonCustom.Image"), System.Drawing.Image)
        Me.Text_Cap.ButtonCustom.Tooltip = ""
        Me.Text_Cap.ButtonCustom.Visible = True
        Me.Text_Cap.ButtonCustom2.Tooltip = ""
        Me.Text_Cap.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Text_Cap.DisabledBackColor = System.Drawing.Color.White
        Me.Text_Cap.FocusHighlightEnabled = True
        Me.Text_Cap.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Cap.ForeColor = System.Drawing.Color.Black
        Me.Text_Cap.HideSelection = False
        Me.Text_Cap.Location = New System.Drawing.Point(683, 245)
        Me.Text_Cap.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_Cap.MaxLength = 6
        Me.Text_Cap.Name = "Text_Cap"
        Me.Text_Cap.Size = New System.Drawing.Size(92, 26)
        Me.Text_Cap.TabIndex = 10
        Me.Text_Cap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Cap.WatermarkColor = System.Drawing.Color.Gray
        Me.Text_Cap.WatermarkText = "C.A.P"
        '
        'LabelX7
        '
        Me.LabelX7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX7.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX7.Image = CType(resources.GetObject("LabelX7.Image"), System.Drawing.Image)
        Me.LabelX7.Location = New System.Drawing.Point(564, 248)
        Me.LabelX7.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.PaddingRight = 2
        Me.LabelX7.Size = New System.Drawing.Size(110, 21)
        Me.LabelX7.TabIndex = 173
        Me.LabelX7.Text = "C.A.P"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX6
        '
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
