Partial Class Frm_registrazione
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_registrazione))
        Dim EvteRio_Windows_iGridLib_iGColPattern1 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim EvteRio_Windows_iGridLib_iGColPattern2 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim EvteRio_Windows_iGridLib_iGColPattern3 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim EvteRio_Windows_iGridLib_iGColPattern4 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim EvteRio_Windows_iGridLib_iGColPattern5 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim EvteRio_Windows_iGridLib_iGColPattern6 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim EvteRio_Windows_iGridLib_iGColPattern7 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim EvteRio_Windows_iGridLib_iGColPattern8 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim SearchLookUpEditImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.dgvEditoriCol0CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.dgvEditoriCol0ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.dgvEditoriCol1CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.dgvEditoriCol1ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.dgvEditoriCol2CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.dgvEditoriCol2ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGEditore = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.dgvEditoriCol3ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.dgvEditoriCol4ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGCellCHECK = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.dgvEditoriCol5ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.dgvEditoriCol6ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.dgvEditoriCol7ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.Label_Info = New DevComponents.DotNetBar.LabelX()
        Me.Label_RicercaProvincia = New DevComponents.DotNetBar.LabelX()
        Me.dgvEditori = New EvteRio.Windows.iGridLib.iGrid()
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.TxtNumSoci = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.URicerche_AGENZIA = New ucRicerche()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.CK_GestioneAgenti = New System.Windows.Forms.CheckBox()
        Me.TXTNOTE = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.grPanel_DatiLicenza = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.Ck_Accesso_SEnzalogin = New DevExpress.XtraEditors.CheckEdit()
        Me.ck_Accesso_CON_LOGIN = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TxtSDI = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.TxtEmailPec = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LABEL_CODICEcOMUNCATO = New DevComponents.DotNetBar.LabelX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.TxtSito = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.txtEmail = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.TxtFax = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCodComune = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtTel2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtTel1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtProv = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCap = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.TxtComune = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.TxtIndirizzo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.Label_SO = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.Label_hostname = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.lblTitoloDatiLicenza = New DevComponents.DotNetBar.LabelX()
        Me.cmdDelRiga = New DevComponents.DotNetBar.ButtonX()
        Me.cmdAddRiga = New DevComponents.DotNetBar.ButtonX()
        Me.GroupPanel4 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.CmdAssistenza = New DevComponents.DotNetBar.ButtonX()
        Me.CmdSalvaEstampa = New DevComponents.DotNetBar.ButtonX()
        Me.CmdSalvaEdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.Label_DatiAgenzia = New DevComponents.DotNetBar.LabelX()
        Me.CmdDelTuttaTabella = New DevComponents.DotNetBar.ButtonX()
        Me.CmdReload = New DevComponents.DotNetBar.ButtonX()
        Me.WaitManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm), True, True)
        Me.SLE_Agenzia = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txtCodAgenzia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        CType(Me.dgvEditori, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel1.SuspendLayout()
        Me.grPanel_DatiLicenza.SuspendLayout()
        CType(Me.Ck_Accesso_SEnzalogin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ck_Accesso_CON_LOGIN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel4.SuspendLayout()
        CType(Me.SLE_Agenzia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IGEditore
        '
        Me.IGEditore.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGEditore.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[False]
        '
        'IGCellCHECK
        '
        Me.IGCellCHECK.ImageAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.IGCellCHECK.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[True]
        Me.IGCellCHECK.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.IGCellCHECK.Type = EvteRio.Windows.iGridLib.iGCellType.Check
        Me.IGCellCHECK.ValueType = GetType(Boolean)
        '
        'Label_Info
        '
        Me.Label_Info.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Info.BackColor = System.Drawing.Color.Transparent
        Me.Label_Info.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_Info.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.Label_Info.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_Info.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_Info.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Info.ForeColor = System.Drawing.Color.Navy
        Me.Label_Info.Image = CType(resources.GetObject("Label_Info.Image"), System.Drawing.Image)
        Me.Label_Info.Location = New System.Drawing.Point(0, 0)
        Me.Label_Info.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_Info.Name = "Label_Info"
        Me.Label_Info.PaddingRight = 2
        Me.Label_Info.Size = New System.Drawing.Size(975, 28)
        Me.Label_Info.TabIndex = 179
        Me.Label_Info.Text = "DATI RELATIVI ALL'UTILIZZATORE"
        '
        'Label_RicercaProvincia
        '
        Me.Label_RicercaProvincia.BackColor = System.Drawing.Color.Transparent
        Me.Label_RicercaProvincia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_RicercaProvincia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_RicercaProvincia.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label_RicercaProvincia.Image = CType(resources.GetObject("Label_RicercaProvincia.Image"), System.Drawing.Image)
        Me.Label_RicercaProvincia.Location = New System.Drawing.Point(-4, 35)
        Me.Label_RicercaProvincia.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_RicercaProvincia.Name = "Label_RicercaProvincia"
        Me.Label_RicercaProvincia.PaddingRight = 2
        Me.Label_RicercaProvincia.Size = New System.Drawing.Size(196, 22)
        Me.Label_RicercaProvincia.TabIndex = 180
        Me.Label_RicercaProvincia.Text = "AGENZIA SELEZIONATA"
        Me.Label_RicercaProvincia.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'dgvEditori
        '
        Me.dgvEditori.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvEditori.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.FlatStyleLight
        Me.dgvEditori.BackColorEvenRows = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgvEditori.BackColorOddRows = System.Drawing.Color.White
        Me.dgvEditori.BackgroundImage = CType(resources.GetObject("dgvEditori.BackgroundImage"), System.Drawing.Image)
        Me.dgvEditori.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.dgvEditori.BorderColor = System.Drawing.Color.Green
        Me.dgvEditori.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Etched
        EvteRio_Windows_iGridLib_iGColPattern1.CellStyle = Me.dgvEditoriCol0CellStyle
        EvteRio_Windows_iGridLib_iGColPattern1.ColHdrStyle = Me.dgvEditoriCol0ColHdrStyle
        EvteRio_Windows_iGridLib_iGColPattern1.Key = "CodEd"
        EvteRio_Windows_iGridLib_iGColPattern1.Visible = False
        EvteRio_Windows_iGridLib_iGColPattern2.CellStyle = Me.dgvEditoriCol1CellStyle
        EvteRio_Windows_iGridLib_iGColPattern2.ColHdrStyle = Me.dgvEditoriCol1ColHdrStyle
        EvteRio_Windows_iGridLib_iGColPattern2.Key = "idAgenzia"
        EvteRio_Windows_iGridLib_iGColPattern2.Visible = False
        EvteRio_Windows_iGridLib_iGColPattern3.CellStyle = Me.dgvEditoriCol2CellStyle
        EvteRio_Windows_iGridLib_iGColPattern3.ColHdrStyle = Me.dgvEditoriCol2ColHdrStyle
        EvteRio_Windows_iGridLib_iGColPattern3.Key = "idProvincia"
        EvteRio_Windows_iGridLib_iGColPattern3.Visible = False
        EvteRio_Windows_iGridLib_iGColPattern4.CellStyle = Me.IGEditore
        EvteRio_Windows_iGridLib_iGColPattern4.ColHdrStyle = Me.dgvEditoriCol3ColHdrStyle
        EvteRio_Windows_iGridLib_iGColPattern4.Key = "Editore"
        EvteRio_Windows_iGridLib_iGColPattern4.Text = "Editore"
        EvteRio_Windows_iGridLib_iGColPattern4.Width = 466
        EvteRio_Windows_iGridLib_iGColPattern5.CellStyle = Me.IGEditore
        EvteRio_Windows_iGridLib_iGColPattern5.ColHdrStyle = Me.dgvEditoriCol4ColHdrStyle
        EvteRio_Windows_iGridLib_iGColPattern5.Key = "NomeProvincia"
        EvteRio_Windows_iGridLib_iGColPattern5.Text = "Provincia"
        EvteRio_Windows_iGridLib_iGColPattern5.Width = 210
        EvteRio_Windows_iGridLib_iGColPattern6.CellStyle = Me.IGCellCHECK
        EvteRio_Windows_iGridLib_iGColPattern6.ColHdrStyle = Me.dgvEditoriCol5ColHdrStyle
        EvteRio_Windows_iGridLib_iGColPattern6.Key = "SCUOLEEE"
        EvteRio_Windows_iGridLib_iGColPattern6.Text = "EE"
        EvteRio_Windows_iGridLib_iGColPattern7.CellStyle = Me.IGCellCHECK
        EvteRio_Windows_iGridLib_iGColPattern7.ColHdrStyle = Me.dgvEditoriCol6ColHdrStyle
        EvteRio_Windows_iGridLib_iGColPattern7.Key = "SCUOLEMM"
        EvteRio_Windows_iGridLib_iGColPattern7.Text = "MM"
        EvteRio_Windows_iGridLib_iGColPattern8.CellStyle = Me.IGCellCHECK
        EvteRio_Windows_iGridLib_iGColPattern8.ColHdrStyle = Me.dgvEditoriCol7ColHdrStyle
        EvteRio_Windows_iGridLib_iGColPattern8.Key = "SCUOLESU"
        EvteRio_Windows_iGridLib_iGColPattern8.Text = "K1"
        Me.dgvEditori.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {EvteRio_Windows_iGridLib_iGColPattern1, EvteRio_Windows_iGridLib_iGColPattern2, EvteRio_Windows_iGridLib_iGColPattern3, EvteRio_Windows_iGridLib_iGColPattern4, EvteRio_Windows_iGridLib_iGColPattern5, EvteRio_Windows_iGridLib_iGColPattern6, EvteRio_Windows_iGridLib_iGColPattern7, EvteRio_Windows_iGridLib_iGColPattern8})
        Me.dgvEditori.DefaultAutoGroupRow.Expanded = False
        Me.dgvEditori.DefaultAutoGroupRow.Height = 23
        Me.dgvEditori.DefaultRow.Height = 23
        Me.dgvEditori.DefaultRow.NormalCellHeight = 23
        Me.dgvEditori.DefaultRow.Sortable = False
        Me.dgvEditori.Font = New System.Drawing.Font("Verdana", 7.8!)
        Me.dgvEditori.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.FlatStyleLight
        Me.dgvEditori.Header.Height = 24
        Me.dgvEditori.LayoutObject.Flags = CType(119, EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.dgvEditori.Location = New System.Drawing.Point(0, 113)
        Me.dgvEditori.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvEditori.Name = "dgvEditori"
        Me.dgvEditori.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.FlatStyleLight
        Me.dgvEditori.RowHeader.Visible = True
        Me.dgvEditori.RowHeader.Width = 30
        Me.dgvEditori.RowMode = True
        Me.dgvEditori.RowModeHasCurCell = True
        Me.dgvEditori.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.SelectSingleCurCell
        Me.dgvEditori.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.FlatStyleLight
        Me.dgvEditori.ScrollGroupRows = True
        Me.dgvEditori.SearchAsType.Mode = EvteRio.Windows.iGridLib.iGSearchAsTypeMode.Filter
        Me.dgvEditori.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgvEditori.SelCellsForeColor = System.Drawing.Color.Navy
        Me.dgvEditori.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.dgvEditori.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgvEditori.SelRowsForeColor = System.Drawing.Color.Navy
        Me.dgvEditori.Size = New System.Drawing.Size(977, 205)
        Me.dgvEditori.TabIndex = 248
        Me.dgvEditori.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.dgvEditori.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.dgvEditori.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.dgvEditori.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.LeftTop, EvteRio.Windows.iGridLib.iGActions.SelectFirstCell, -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.LeftTop, EvteRio.Windows.iGridLib.iGActions.SelectLastCell, -1, "Vai All'ultima Riga", True, Nothing)})
        Me.dgvEditori.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Always
        '
        'cmdEsci
        '
        Me.cmdEsci.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEsci.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdEsci.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsci.HoverImage = CType(resources.GetObject("cmdEsci.HoverImage"), System.Drawing.Image)
        Me.cmdEsci.Image = CType(resources.GetObject("cmdEsci.Image"), System.Drawing.Image)
        Me.cmdEsci.ImageTextSpacing = 2
        Me.cmdEsci.Location = New System.Drawing.Point(5, 264)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(166, 48)
        Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.cmdEsci.TabIndex = 250
        Me.cmdEsci.TabStop = False
        Me.cmdEsci.Text = "ESCI"
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
        '
        'TxtNumSoci
        '
        Me.TxtNumSoci.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNumSoci.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtNumSoci.Border.Class = "TextBoxBorder"
        Me.TxtNumSoci.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtNumSoci.ButtonCustom.Image = CType(resources.GetObject("TxtNumSoci.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtNumSoci.ButtonCustom.Tooltip = ""
        Me.TxtNumSoci.ButtonCustom.Visible = True
        Me.TxtNumSoci.ButtonCustom2.Enabled = False
        Me.TxtNumSoci.ButtonCustom2.Tooltip = ""
        Me.TxtNumSoci.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtNumSoci.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNumSoci.FocusHighlightEnabled = True
        Me.TxtNumSoci.Font = New System.Drawing.Font("Arial Rounded MT Bold", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNumSoci.ForeColor = System.Drawing.Color.Black
        Me.TxtNumSoci.HideSelection = False
        Me.TxtNumSoci.Location = New System.Drawing.Point(887, 32)
        Me.TxtNumSoci.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtNumSoci.MaxLength = 10
        Me.TxtNumSoci.Name = "TxtNumSoci"
        Me.TxtNumSoci.ReadOnly = True
        Me.TxtNumSoci.Size = New System.Drawing.Size(90, 31)
        Me.TxtNumSoci.TabIndex = 258
        Me.TxtNumSoci.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtNumSoci.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX2
        '
        Me.LabelX2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX2.Image = CType(resources.GetObject("LabelX2.Image"), System.Drawing.Image)
        Me.LabelX2.Location = New System.Drawing.Point(792, 34)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.PaddingRight = 2
        Me.LabelX2.Size = New System.Drawing.Size(87, 24)
        Me.LabelX2.TabIndex = 259
        Me.LabelX2.Text = "N° SOCI"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'URicerche_AGENZIA
        '
        Me.URicerche_AGENZIA.BackColor = System.Drawing.Color.White
        Me.URicerche_AGENZIA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.URicerche_AGENZIA.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.URicerche_AGENZIA.Location = New System.Drawing.Point(97, 95)
        Me.URicerche_AGENZIA.Name = "URicerche_AGENZIA"
        Me.URicerche_AGENZIA.Size = New System.Drawing.Size(305, 175)
        Me.URicerche_AGENZIA.TabIndex = 257
        Me.URicerche_AGENZIA.Visible = False
        '
        'GroupPanel1
        '
        Me.GroupPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupPanel1.BackColor = System.Drawing.Color.White
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.CK_GestioneAgenti)
        Me.GroupPanel1.Controls.Add(Me.TXTNOTE)
        Me.GroupPanel1.Controls.Add(Me.LabelX19)
        Me.GroupPanel1.Controls.Add(Me.LabelX3)
        Me.GroupPanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel1.Location = New System.Drawing.Point(0, 325)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(259, 59)
        '
        '
        '
        Me.GroupPanel1.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderBottomWidth = 1
        Me.GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderLeftWidth = 1
        Me.GroupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderRightWidth = 1
        Me.GroupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderTopWidth = 1
        Me.GroupPanel1.Style.CornerDiameter = 4
        Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.TabIndex = 260
        '
        'CK_GestioneAgenti
        '
        Me.CK_GestioneAgenti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CK_GestioneAgenti.BackColor = System.Drawing.Color.Transparent
        Me.CK_GestioneAgenti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CK_GestioneAgenti.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_GestioneAgenti.ForeColor = System.Drawing.Color.Red
        Me.CK_GestioneAgenti.Location = New System.Drawing.Point(156, 30)
        Me.CK_GestioneAgenti.Name = "CK_GestioneAgenti"
        Me.CK_GestioneAgenti.Size = New System.Drawing.Size(97, 28)
        Me.CK_GestioneAgenti.TabIndex = 290
        Me.CK_GestioneAgenti.Text = "x Scuola"
        Me.CK_GestioneAgenti.UseVisualStyleBackColor = False
        '
        'TXTNOTE
        '
        Me.TXTNOTE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXTNOTE.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TXTNOTE.Border.Class = "TextBoxBorder"
        Me.TXTNOTE.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TXTNOTE.ButtonCustom.Image = CType(resources.GetObject("TXTNOTE.ButtonCustom.Image"), System.Drawing.Image)
        Me.TXTNOTE.ButtonCustom.Tooltip = ""
        Me.TXTNOTE.ButtonCustom.Visible = True
        Me.TXTNOTE.ButtonCustom2.Tooltip = ""
        Me.TXTNOTE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXTNOTE.DisabledBackColor = System.Drawing.Color.White
        Me.TXTNOTE.FocusHighlightEnabled = True
        Me.TXTNOTE.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTNOTE.ForeColor = System.Drawing.Color.Black
        Me.TXTNOTE.HideSelection = False
        Me.TXTNOTE.Location = New System.Drawing.Point(3, 27)
        Me.TXTNOTE.Margin = New System.Windows.Forms.Padding(4)
        Me.TXTNOTE.MaxLength = 160
        Me.TXTNOTE.Multiline = True
        Me.TXTNOTE.Name = "TXTNOTE"
        Me.TXTNOTE.Size = New System.Drawing.Size(141, 29)
        Me.TXTNOTE.TabIndex = 182
        Me.TXTNOTE.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX19
        '
        Me.LabelX19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        Me.LabelX19.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX19.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.LabelX19.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX19.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX19.Image = CType(resources.GetObject("LabelX19.Image"), System.Drawing.Image)
        Me.LabelX19.Location = New System.Drawing.Point(151, 4)
        Me.LabelX19.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.PaddingRight = 2
        Me.LabelX19.Size = New System.Drawing.Size(102, 20)
        Me.LabelX19.TabIndex = 289
        Me.LabelX19.Text = "G.A"
        Me.LabelX19.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX3
        '
        Me.LabelX3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX3.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.LabelX3.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.Navy
        Me.LabelX3.Image = CType(resources.GetObject("LabelX3.Image"), System.Drawing.Image)
        Me.LabelX3.Location = New System.Drawing.Point(4, 4)
        Me.LabelX3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.PaddingRight = 2
        Me.LabelX3.Size = New System.Drawing.Size(140, 20)
        Me.LabelX3.TabIndex = 181
        Me.LabelX3.Text = "NOTE"
        '
        'grPanel_DatiLicenza
        '
        Me.grPanel_DatiLicenza.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grPanel_DatiLicenza.BackColor = System.Drawing.Color.White
        Me.grPanel_DatiLicenza.CanvasColor = System.Drawing.SystemColors.Control
        Me.grPanel_DatiLicenza.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.grPanel_DatiLicenza.Controls.Add(Me.TxtSDI)
        Me.grPanel_DatiLicenza.Controls.Add(Me.LabelX18)
        Me.grPanel_DatiLicenza.Controls.Add(Me.TxtEmailPec)
        Me.grPanel_DatiLicenza.Controls.Add(Me.LabelX8)
        Me.grPanel_DatiLicenza.Controls.Add(Me.LABEL_CODICEcOMUNCATO)
        Me.grPanel_DatiLicenza.Controls.Add(Me.LabelX15)
        Me.grPanel_DatiLicenza.Controls.Add(Me.TxtSito)
        Me.grPanel_DatiLicenza.Controls.Add(Me.LabelX11)
        Me.grPanel_DatiLicenza.Controls.Add(Me.txtEmail)
        Me.grPanel_DatiLicenza.Controls.Add(Me.LabelX17)
        Me.grPanel_DatiLicenza.Controls.Add(Me.TxtFax)
        Me.grPanel_DatiLicenza.Controls.Add(Me.LabelX16)
        Me.grPanel_DatiLicenza.Controls.Add(Me.TxtCodComune)
        Me.grPanel_DatiLicenza.Controls.Add(Me.txtTel2)
        Me.grPanel_DatiLicenza.Controls.Add(Me.LabelX4)
        Me.grPanel_DatiLicenza.Controls.Add(Me.txtTel1)
        Me.grPanel_DatiLicenza.Controls.Add(Me.LabelX1)
        Me.grPanel_DatiLicenza.Controls.Add(Me.txtProv)
        Me.grPanel_DatiLicenza.Controls.Add(Me.LabelX14)
        Me.grPanel_DatiLicenza.Controls.Add(Me.TxtCap)
        Me.grPanel_DatiLicenza.Controls.Add(Me.LabelX13)
        Me.grPanel_DatiLicenza.Controls.Add(Me.TxtComune)
        Me.grPanel_DatiLicenza.Controls.Add(Me.LabelX12)
        Me.grPanel_DatiLicenza.Controls.Add(Me.TxtIndirizzo)
        Me.grPanel_DatiLicenza.Controls.Add(Me.LabelX9)
        Me.grPanel_DatiLicenza.Controls.Add(Me.LabelX10)
        Me.grPanel_DatiLicenza.Controls.Add(Me.Label_SO)
        Me.grPanel_DatiLicenza.Controls.Add(Me.LabelX7)
        Me.grPanel_DatiLicenza.Controls.Add(Me.Label_hostname)
        Me.grPanel_DatiLicenza.Controls.Add(Me.LabelX6)
        Me.grPanel_DatiLicenza.Controls.Add(Me.LabelX5)
        Me.grPanel_DatiLicenza.Controls.Add(Me.lblTitoloDatiLicenza)
        Me.grPanel_DatiLicenza.DisabledBackColor = System.Drawing.Color.Empty
        Me.grPanel_DatiLicenza.Location = New System.Drawing.Point(0, 387)
        Me.grPanel_DatiLicenza.Name = "grPanel_DatiLicenza"
        Me.grPanel_DatiLicenza.Size = New System.Drawing.Size(798, 316)
        '
        '
        '
        Me.grPanel_DatiLicenza.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.grPanel_DatiLicenza.Style.BackColorGradientAngle = 90
        Me.grPanel_DatiLicenza.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.grPanel_DatiLicenza.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grPanel_DatiLicenza.Style.BorderBottomWidth = 1
        Me.grPanel_DatiLicenza.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.grPanel_DatiLicenza.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grPanel_DatiLicenza.Style.BorderLeftWidth = 1
        Me.grPanel_DatiLicenza.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grPanel_DatiLicenza.Style.BorderRightWidth = 1
        Me.grPanel_DatiLicenza.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grPanel_DatiLicenza.Style.BorderTopWidth = 1
        Me.grPanel_DatiLicenza.Style.CornerDiameter = 4
        Me.grPanel_DatiLicenza.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.grPanel_DatiLicenza.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.grPanel_DatiLicenza.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.grPanel_DatiLicenza.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.grPanel_DatiLicenza.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.grPanel_DatiLicenza.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.grPanel_DatiLicenza.TabIndex = 261
        '
        'Ck_Accesso_SEnzalogin
        '
        Me.Ck_Accesso_SEnzalogin.Location = New System.Drawing.Point(3, 68)
        Me.Ck_Accesso_SEnzalogin.Name = "Ck_Accesso_SEnzalogin"
        Me.Ck_Accesso_SEnzalogin.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck_Accesso_SEnzalogin.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.Ck_Accesso_SEnzalogin.Properties.Appearance.Options.UseFont = True
        Me.Ck_Accesso_SEnzalogin.Properties.Appearance.Options.UseForeColor = True
        Me.Ck_Accesso_SEnzalogin.Properties.Caption = "Accesso Rapido"
        Me.Ck_Accesso_SEnzalogin.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgRadioButton2
        Me.Ck_Accesso_SEnzalogin.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green
        Me.Ck_Accesso_SEnzalogin.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red
        Me.Ck_Accesso_SEnzalogin.Size = New System.Drawing.Size(164, 26)
        Me.Ck_Accesso_SEnzalogin.TabIndex = 292
        Me.Ck_Accesso_SEnzalogin.TabStop = False
        Me.Ck_Accesso_SEnzalogin.Tag = "SENZA_LOGIN"
        Me.Ck_Accesso_SEnzalogin.ToolTip = "Permette di Accedre al Programma all'anno corrent senza l'inserimnto della Login " &
    "e Password"
        '
        'ck_Accesso_CON_LOGIN
        '
        Me.ck_Accesso_CON_LOGIN.EditValue = True
        Me.ck_Accesso_CON_LOGIN.Location = New System.Drawing.Point(3, 29)
        Me.ck_Accesso_CON_LOGIN.Name = "ck_Accesso_CON_LOGIN"
        Me.ck_Accesso_CON_LOGIN.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_Accesso_CON_LOGIN.Properties.Appearance.ForeColor = System.Drawing.Color.Green
        Me.ck_Accesso_CON_LOGIN.Properties.Appearance.Options.UseFont = True
        Me.ck_Accesso_CON_LOGIN.Properties.Appearance.Options.UseForeColor = True
        Me.ck_Accesso_CON_LOGIN.Properties.Appearance.Options.UseTextOptions = True
        Me.ck_Accesso_CON_LOGIN.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ck_Accesso_CON_LOGIN.Properties.Caption = "Accesso Protetto con Time Machine"
        Me.ck_Accesso_CON_LOGIN.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgRadioButton2
        Me.ck_Accesso_CON_LOGIN.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green
        Me.ck_Accesso_CON_LOGIN.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red
        Me.ck_Accesso_CON_LOGIN.Size = New System.Drawing.Size(159, 36)
        Me.ck_Accesso_CON_LOGIN.TabIndex = 291
        Me.ck_Accesso_CON_LOGIN.TabStop = False
        Me.ck_Accesso_CON_LOGIN.Tag = "CON_LOGIN"
        Me.ck_Accesso_CON_LOGIN.ToolTip = "Prmette Di accedere al programma attraverso l'nserimento delle Chiavi Login e Pa" &
    "ssword"
        Me.ck_Accesso_CON_LOGIN.ToolTipTitle = "Tipo Accesso"
        '
        'LabelControl1
        '
        Me.LabelControl1.AllowHtmlString = True
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl1.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelControl1.ImageOptions.ImageUri.Uri = "icon%20builder/security_key"
        Me.LabelControl1.ImageOptions.SvgImageColorizationMode = DevExpress.Utils.SvgImageColorizationMode.CurrentTheme
        Me.LabelControl1.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.LabelControl1.Location = New System.Drawing.Point(3, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(164, 25)
        Me.LabelControl1.TabIndex = 290
        Me.LabelControl1.Text = "TIPO DI ACCESSO"
        '
        'TxtSDI
        '
        Me.TxtSDI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSDI.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtSDI.Border.Class = "TextBoxBorder"
        Me.TxtSDI.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtSDI.ButtonCustom.Image = CType(resources.GetObject("TxtSDI.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtSDI.ButtonCustom.Tooltip = ""
        Me.TxtSDI.ButtonCustom.Visible = True
        Me.TxtSDI.ButtonCustom2.Tooltip = ""
        Me.TxtSDI.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSDI.DisabledBackColor = System.Drawing.Color.White
        Me.TxtSDI.FocusHighlightEnabled = True
        Me.TxtSDI.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSDI.ForeColor = System.Drawing.Color.Black
        Me.TxtSDI.HideSelection = False
        Me.TxtSDI.Location = New System.Drawing.Point(681, 143)
        Me.TxtSDI.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtSDI.MaxLength = 20
        Me.TxtSDI.Name = "TxtSDI"
        Me.TxtSDI.Size = New System.Drawing.Size(108, 26)
        Me.TxtSDI.TabIndex = 11
        Me.TxtSDI.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX18
        '
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX18.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.LabelX18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX18.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX18.Image = CType(resources.GetObject("LabelX18.Image"), System.Drawing.Image)
        Me.LabelX18.Location = New System.Drawing.Point(612, 145)
        Me.LabelX18.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.PaddingRight = 2
        Me.LabelX18.Size = New System.Drawing.Size(65, 22)
        Me.LabelX18.TabIndex = 288
        Me.LabelX18.Text = "S.D.I"
        Me.LabelX18.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'TxtEmailPec
        '
        Me.TxtEmailPec.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtEmailPec.Border.Class = "TextBoxBorder"
        Me.TxtEmailPec.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtEmailPec.ButtonCustom.Image = CType(resources.GetObject("TxtEmailPec.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtEmailPec.ButtonCustom.Tooltip = ""
        Me.TxtEmailPec.ButtonCustom.Visible = True
        Me.TxtEmailPec.ButtonCustom2.Tooltip = ""
        Me.TxtEmailPec.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtEmailPec.DisabledBackColor = System.Drawing.Color.White
        Me.TxtEmailPec.FocusHighlightEnabled = True
        Me.TxtEmailPec.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEmailPec.ForeColor = System.Drawing.Color.Black
        Me.TxtEmailPec.HideSelection = False
        Me.TxtEmailPec.Location = New System.Drawing.Point(146, 143)
        Me.TxtEmailPec.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtEmailPec.MaxLength = 70
        Me.TxtEmailPec.Name = "TxtEmailPec"
        Me.TxtEmailPec.Size = New System.Drawing.Size(458, 26)
        Me.TxtEmailPec.TabIndex = 10
        Me.TxtEmailPec.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX8
        '
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX8.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX8.Image = CType(resources.GetObject("LabelX8.Image"), System.Drawing.Image)
        Me.LabelX8.Location = New System.Drawing.Point(4, 145)
        Me.LabelX8.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.PaddingRight = 2
        Me.LabelX8.Size = New System.Drawing.Size(135, 22)
        Me.LabelX8.TabIndex = 286
        Me.LabelX8.Text = "IND. PEC"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LABEL_CODICEcOMUNCATO
        '
        Me.LABEL_CODICEcOMUNCATO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LABEL_CODICEcOMUNCATO.BackColor = System.Drawing.Color.Transparent
        Me.LABEL_CODICEcOMUNCATO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LABEL_CODICEcOMUNCATO.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LABEL_CODICEcOMUNCATO.ForeColor = System.Drawing.Color.Navy
        Me.LABEL_CODICEcOMUNCATO.Image = CType(resources.GetObject("LABEL_CODICEcOMUNCATO.Image"), System.Drawing.Image)
        Me.LABEL_CODICEcOMUNCATO.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.LABEL_CODICEcOMUNCATO.Location = New System.Drawing.Point(4, 260)
        Me.LABEL_CODICEcOMUNCATO.Margin = New System.Windows.Forms.Padding(4)
        Me.LABEL_CODICEcOMUNCATO.Name = "LABEL_CODICEcOMUNCATO"
        Me.LABEL_CODICEcOMUNCATO.PaddingRight = 2
        Me.LABEL_CODICEcOMUNCATO.Size = New System.Drawing.Size(344, 22)
        Me.LABEL_CODICEcOMUNCATO.TabIndex = 285
        Me.LABEL_CODICEcOMUNCATO.Text = "**************"
        '
        'LabelX15
        '
        Me.LabelX15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX15.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.LabelX15.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX15.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX15.BackgroundStyle.BorderTopColor = System.Drawing.Color.Navy
        Me.LabelX15.BackgroundStyle.BorderTopWidth = 1
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX15.ForeColor = System.Drawing.Color.Navy
        Me.LabelX15.Image = CType(resources.GetObject("LabelX15.Image"), System.Drawing.Image)
        Me.LabelX15.Location = New System.Drawing.Point(4, 289)
        Me.LabelX15.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.PaddingRight = 2
        Me.LabelX15.Size = New System.Drawing.Size(344, 29)
        Me.LabelX15.TabIndex = 284
        Me.LabelX15.Text = "Per avere assistenza telefonica gratuita  COMPORRE il n° 012 345 67 89 solo dalle " &
    "ore 15:00 alle ore 18:00"
        Me.LabelX15.WordWrap = True
        '
        'TxtSito
        '
        Me.TxtSito.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSito.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtSito.Border.Class = "TextBoxBorder"
        Me.TxtSito.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtSito.ButtonCustom.Image = CType(resources.GetObject("TxtSito.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtSito.ButtonCustom.Tooltip = ""
        Me.TxtSito.ButtonCustom.Visible = True
        Me.TxtSito.ButtonCustom2.Tooltip = ""
        Me.TxtSito.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSito.DisabledBackColor = System.Drawing.Color.White
        Me.TxtSito.FocusHighlightEnabled = True
        Me.TxtSito.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSito.ForeColor = System.Drawing.Color.Black
        Me.TxtSito.HideSelection = False
        Me.TxtSito.Location = New System.Drawing.Point(681, 115)
        Me.TxtSito.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtSito.MaxLength = 50
        Me.TxtSito.Name = "TxtSito"
        Me.TxtSito.Size = New System.Drawing.Size(108, 26)
        Me.TxtSito.TabIndex = 9
        Me.TxtSito.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX11
        '
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX11.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX11.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX11.Image = CType(resources.GetObject("LabelX11.Image"), System.Drawing.Image)
        Me.LabelX11.Location = New System.Drawing.Point(612, 117)
        Me.LabelX11.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.PaddingRight = 2
        Me.LabelX11.Size = New System.Drawing.Size(65, 22)
        Me.LabelX11.TabIndex = 282
        Me.LabelX11.Text = "SITO"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtEmail.Border.Class = "TextBoxBorder"
        Me.txtEmail.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEmail.ButtonCustom.Image = CType(resources.GetObject("txtEmail.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtEmail.ButtonCustom.Tooltip = ""
        Me.txtEmail.ButtonCustom.Visible = True
        Me.txtEmail.ButtonCustom2.Tooltip = ""
        Me.txtEmail.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmail.DisabledBackColor = System.Drawing.Color.White
        Me.txtEmail.FocusHighlightEnabled = True
        Me.txtEmail.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.Color.Black
        Me.txtEmail.HideSelection = False
        Me.txtEmail.Location = New System.Drawing.Point(146, 115)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmail.MaxLength = 70
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(458, 26)
        Me.txtEmail.TabIndex = 8
        Me.txtEmail.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX17
        '
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX17.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX17.Image = CType(resources.GetObject("LabelX17.Image"), System.Drawing.Image)
        Me.LabelX17.Location = New System.Drawing.Point(4, 117)
        Me.LabelX17.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.PaddingRight = 2
        Me.LabelX17.Size = New System.Drawing.Size(135, 22)
        Me.LabelX17.TabIndex = 280
        Me.LabelX17.Text = "IND. EMAIL"
        Me.LabelX17.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'TxtFax
        '
        Me.TxtFax.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtFax.Border.Class = "TextBoxBorder"
        Me.TxtFax.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtFax.ButtonCustom.Image = CType(resources.GetObject("TxtFax.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtFax.ButtonCustom.Tooltip = ""
        Me.TxtFax.ButtonCustom.Visible = True
        Me.TxtFax.ButtonCustom2.Tooltip = ""
        Me.TxtFax.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtFax.DisabledBackColor = System.Drawing.Color.White
        Me.TxtFax.FocusHighlightEnabled = True
        Me.TxtFax.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFax.ForeColor = System.Drawing.Color.Black
        Me.TxtFax.HideSelection = False
        Me.TxtFax.Location = New System.Drawing.Point(681, 87)
        Me.TxtFax.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtFax.MaxLength = 20
        Me.TxtFax.Name = "TxtFax"
        Me.TxtFax.Size = New System.Drawing.Size(107, 26)
        Me.TxtFax.TabIndex = 7
        Me.TxtFax.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX16
        '
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        Me.LabelX16.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX16.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX16.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX16.Image = CType(resources.GetObject("LabelX16.Image"), System.Drawing.Image)
        Me.LabelX16.Location = New System.Drawing.Point(612, 89)
        Me.LabelX16.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.PaddingRight = 2
        Me.LabelX16.Size = New System.Drawing.Size(65, 22)
        Me.LabelX16.TabIndex = 278
        Me.LabelX16.Text = "FAX"
        Me.LabelX16.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'TxtCodComune
        '
        Me.TxtCodComune.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtCodComune.Border.Class = "TextBoxBorder"
        Me.TxtCodComune.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCodComune.ButtonCustom.Tooltip = ""
        Me.TxtCodComune.ButtonCustom2.Enabled = False
        Me.TxtCodComune.ButtonCustom2.Tooltip = ""
        Me.TxtCodComune.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodComune.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCodComune.FocusHighlightEnabled = True
        Me.TxtCodComune.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodComune.ForeColor = System.Drawing.Color.Black
        Me.TxtCodComune.HideSelection = False
        Me.TxtCodComune.Location = New System.Drawing.Point(146, 59)
        Me.TxtCodComune.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCodComune.MaxLength = 10
        Me.TxtCodComune.Name = "TxtCodComune"
        Me.TxtCodComune.ReadOnly = True
        Me.TxtCodComune.Size = New System.Drawing.Size(45, 26)
        Me.TxtCodComune.TabIndex = 277
        Me.TxtCodComune.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtTel2
        '
        Me.txtTel2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtTel2.Border.Class = "TextBoxBorder"
        Me.txtTel2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTel2.ButtonCustom.Image = CType(resources.GetObject("txtTel2.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtTel2.ButtonCustom.Tooltip = ""
        Me.txtTel2.ButtonCustom.Visible = True
        Me.txtTel2.ButtonCustom2.Tooltip = ""
        Me.txtTel2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTel2.DisabledBackColor = System.Drawing.Color.White
        Me.txtTel2.FocusHighlightEnabled = True
        Me.txtTel2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTel2.ForeColor = System.Drawing.Color.Black
        Me.txtTel2.HideSelection = False
        Me.txtTel2.Location = New System.Drawing.Point(441, 87)
        Me.txtTel2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTel2.MaxLength = 20
        Me.txtTel2.Name = "txtTel2"
        Me.txtTel2.Size = New System.Drawing.Size(163, 26)
        Me.txtTel2.TabIndex = 6
        Me.txtTel2.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX4.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX4.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX4.Image = CType(resources.GetObject("LabelX4.Image"), System.Drawing.Image)
        Me.LabelX4.Location = New System.Drawing.Point(317, 89)
        Me.LabelX4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.PaddingRight = 2
        Me.LabelX4.Size = New System.Drawing.Size(116, 22)
        Me.LabelX4.TabIndex = 275
        Me.LabelX4.Text = "TELEFONO 2"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtTel1
        '
        Me.txtTel1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtTel1.Border.Class = "TextBoxBorder"
        Me.txtTel1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTel1.ButtonCustom.Image = CType(resources.GetObject("txtTel1.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtTel1.ButtonCustom.Tooltip = ""
        Me.txtTel1.ButtonCustom.Visible = True
        Me.txtTel1.ButtonCustom2.Tooltip = ""
        Me.txtTel1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTel1.DisabledBackColor = System.Drawing.Color.White
        Me.txtTel1.FocusHighlightEnabled = True
        Me.txtTel1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTel1.ForeColor = System.Drawing.Color.Black
        Me.txtTel1.HideSelection = False
        Me.txtTel1.Location = New System.Drawing.Point(146, 87)
        Me.txtTel1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTel1.MaxLength = 20
        Me.txtTel1.Name = "txtTel1"
        Me.txtTel1.Size = New System.Drawing.Size(163, 26)
        Me.txtTel1.TabIndex = 5
        Me.txtTel1.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX1.Image = CType(resources.GetObject("LabelX1.Image"), System.Drawing.Image)
        Me.LabelX1.Location = New System.Drawing.Point(4, 89)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.PaddingRight = 2
        Me.LabelX1.Size = New System.Drawing.Size(135, 22)
        Me.LabelX1.TabIndex = 273
        Me.LabelX1.Text = "TELEFONO 1"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtProv
        '
        Me.txtProv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProv.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtProv.Border.Class = "TextBoxBorder"
        Me.txtProv.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtProv.ButtonCustom.Image = CType(resources.GetObject("txtProv.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtProv.ButtonCustom.Tooltip = ""
        Me.txtProv.ButtonCustom.Visible = True
        Me.txtProv.ButtonCustom2.Tooltip = ""
        Me.txtProv.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProv.DisabledBackColor = System.Drawing.Color.White
        Me.txtProv.FocusHighlightEnabled = True
        Me.txtProv.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProv.ForeColor = System.Drawing.Color.Black
        Me.txtProv.HideSelection = False
        Me.txtProv.Location = New System.Drawing.Point(718, 59)
        Me.txtProv.Margin = New System.Windows.Forms.Padding(4)
        Me.txtProv.MaxLength = 50
        Me.txtProv.Name = "txtProv"
        Me.txtProv.ReadOnly = True
        Me.txtProv.Size = New System.Drawing.Size(71, 26)
        Me.txtProv.TabIndex = 4
        Me.txtProv.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX14
        '
        Me.LabelX14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX14.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX14.Image = CType(resources.GetObject("LabelX14.Image"), System.Drawing.Image)
        Me.LabelX14.Location = New System.Drawing.Point(656, 61)
        Me.LabelX14.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.PaddingRight = 2
        Me.LabelX14.Size = New System.Drawing.Size(54, 22)
        Me.LabelX14.TabIndex = 269
        Me.LabelX14.Text = "PR."
        Me.LabelX14.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'TxtCap
        '
        Me.TxtCap.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtCap.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtCap.Border.Class = "TextBoxBorder"
        Me.TxtCap.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCap.ButtonCustom.Image = CType(resources.GetObject("TxtCap.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtCap.ButtonCustom.Tooltip = ""
        Me.TxtCap.ButtonCustom.Visible = True
        Me.TxtCap.ButtonCustom2.Tooltip = ""
        Me.TxtCap.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCap.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCap.FocusHighlightEnabled = True
        Me.TxtCap.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCap.ForeColor = System.Drawing.Color.Black
        Me.TxtCap.HideSelection = False
        Me.TxtCap.Location = New System.Drawing.Point(544, 59)
        Me.TxtCap.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCap.MaxLength = 50
        Me.TxtCap.Name = "TxtCap"
        Me.TxtCap.Size = New System.Drawing.Size(104, 26)
        Me.TxtCap.TabIndex = 3
        Me.TxtCap.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX13
        '
        Me.LabelX13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX13.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX13.Image = CType(resources.GetObject("LabelX13.Image"), System.Drawing.Image)
        Me.LabelX13.Location = New System.Drawing.Point(470, 61)
        Me.LabelX13.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.PaddingRight = 2
        Me.LabelX13.Size = New System.Drawing.Size(68, 22)
        Me.LabelX13.TabIndex = 267
        Me.LabelX13.Text = "C.A.P"
        Me.LabelX13.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'TxtComune
        '
        Me.TxtComune.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtComune.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtComune.Border.Class = "TextBoxBorder"
        Me.TxtComune.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtComune.ButtonCustom.Image = CType(resources.GetObject("TxtComune.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtComune.ButtonCustom.Tooltip = ""
        Me.TxtComune.ButtonCustom.Visible = True
        Me.TxtComune.ButtonCustom2.Tooltip = ""
        Me.TxtComune.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtComune.DisabledBackColor = System.Drawing.Color.White
        Me.TxtComune.FocusHighlightEnabled = True
        Me.TxtComune.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtComune.ForeColor = System.Drawing.Color.Black
        Me.TxtComune.HideSelection = False
        Me.TxtComune.Location = New System.Drawing.Point(192, 59)
        Me.TxtComune.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtComune.MaxLength = 50
        Me.TxtComune.Name = "TxtComune"
        Me.TxtComune.ReadOnly = True
        Me.TxtComune.Size = New System.Drawing.Size(270, 26)
        Me.TxtComune.TabIndex = 2
        Me.TxtComune.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX12
        '
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX12.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX12.Image = CType(resources.GetObject("LabelX12.Image"), System.Drawing.Image)
        Me.LabelX12.Location = New System.Drawing.Point(4, 61)
        Me.LabelX12.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.PaddingRight = 2
        Me.LabelX12.Size = New System.Drawing.Size(135, 22)
        Me.LabelX12.TabIndex = 265
        Me.LabelX12.Text = "COMUNE"
        Me.LabelX12.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'TxtIndirizzo
        '
        Me.TxtIndirizzo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIndirizzo.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtIndirizzo.Border.Class = "TextBoxBorder"
        Me.TxtIndirizzo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtIndirizzo.ButtonCustom.Image = CType(resources.GetObject("TxtIndirizzo.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtIndirizzo.ButtonCustom.Tooltip = ""
        Me.TxtIndirizzo.ButtonCustom.Visible = True
        Me.TxtIndirizzo.ButtonCustom2.Tooltip = ""
        Me.TxtIndirizzo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtIndirizzo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIndirizzo.FocusHighlightEnabled = True
        Me.TxtIndirizzo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIndirizzo.ForeColor = System.Drawing.Color.Black
        Me.TxtIndirizzo.HideSelection = False
        Me.TxtIndirizzo.Location = New System.Drawing.Point(146, 31)
        Me.TxtIndirizzo.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtIndirizzo.MaxLength = 50
        Me.TxtIndirizzo.Name = "TxtIndirizzo"
        Me.TxtIndirizzo.Size = New System.Drawing.Size(643, 26)
        Me.TxtIndirizzo.TabIndex = 1
        Me.TxtIndirizzo.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX9
        '
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX9.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX9.Image = CType(resources.GetObject("LabelX9.Image"), System.Drawing.Image)
        Me.LabelX9.Location = New System.Drawing.Point(4, 33)
        Me.LabelX9.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.PaddingRight = 2
        Me.LabelX9.Size = New System.Drawing.Size(135, 22)
        Me.LabelX9.TabIndex = 263
        Me.LabelX9.Text = "INDIRIZZO"
        Me.LabelX9.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX10
        '
        Me.LabelX10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX10.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.LabelX10.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX10.ForeColor = System.Drawing.Color.Navy
        Me.LabelX10.Image = CType(resources.GetObject("LabelX10.Image"), System.Drawing.Image)
        Me.LabelX10.Location = New System.Drawing.Point(4, 230)
        Me.LabelX10.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.PaddingRight = 2
        Me.LabelX10.Size = New System.Drawing.Size(344, 22)
        Me.LabelX10.TabIndex = 256
        Me.LabelX10.Text = "CODICE COMUNICATO"
        Me.LabelX10.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Label_SO
        '
        Me.Label_SO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_SO.BackColor = System.Drawing.Color.Transparent
        Me.Label_SO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_SO.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SO.ForeColor = System.Drawing.Color.Navy
        Me.Label_SO.Image = CType(resources.GetObject("Label_SO.Image"), System.Drawing.Image)
        Me.Label_SO.Location = New System.Drawing.Point(524, 292)
        Me.Label_SO.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_SO.Name = "Label_SO"
        Me.Label_SO.PaddingRight = 2
        Me.Label_SO.Size = New System.Drawing.Size(274, 27)
        Me.Label_SO.TabIndex = 252
        Me.Label_SO.Text = "SELEZIONARE LE PROVINCE PER CUI SI HA MANDATO "
        '
        'LabelX7
        '
        Me.LabelX7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX7.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX7.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX7.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX7.Image = CType(resources.GetObject("LabelX7.Image"), System.Drawing.Image)
        Me.LabelX7.Location = New System.Drawing.Point(369, 292)
        Me.LabelX7.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.PaddingRight = 2
        Me.LabelX7.Size = New System.Drawing.Size(153, 27)
        Me.LabelX7.TabIndex = 251
        Me.LabelX7.Text = "SISTEMA OPER."
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Label_hostname
        '
        Me.Label_hostname.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_hostname.BackColor = System.Drawing.Color.Transparent
        Me.Label_hostname.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_hostname.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_hostname.ForeColor = System.Drawing.Color.Navy
        Me.Label_hostname.Image = CType(resources.GetObject("Label_hostname.Image"), System.Drawing.Image)
        Me.Label_hostname.Location = New System.Drawing.Point(524, 258)
        Me.Label_hostname.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_hostname.Name = "Label_hostname"
        Me.Label_hostname.PaddingRight = 2
        Me.Label_hostname.Size = New System.Drawing.Size(274, 27)
        Me.Label_hostname.TabIndex = 250
        Me.Label_hostname.Text = "SELEZIONARE LE PROVINCE PER CUI SI HA MANDATO "
        '
        'LabelX6
        '
        Me.LabelX6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX6.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX6.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX6.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX6.Image = CType(resources.GetObject("LabelX6.Image"), System.Drawing.Image)
        Me.LabelX6.Location = New System.Drawing.Point(369, 258)
        Me.LabelX6.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.PaddingRight = 2
        Me.LabelX6.Size = New System.Drawing.Size(153, 27)
        Me.LabelX6.TabIndex = 183
        Me.LabelX6.Text = "NOME COMPUTER"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX5
        '
        Me.LabelX5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX5.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.LabelX5.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX5.ForeColor = System.Drawing.Color.Navy
        Me.LabelX5.Image = CType(resources.GetObject("LabelX5.Image"), System.Drawing.Image)
        Me.LabelX5.Location = New System.Drawing.Point(369, 230)
        Me.LabelX5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.PaddingRight = 2
        Me.LabelX5.Size = New System.Drawing.Size(428, 22)
        Me.LabelX5.TabIndex = 182
        Me.LabelX5.Text = "DATI LICENZA - AGGIUNTIVI"
        '
        'lblTitoloDatiLicenza
        '
        Me.lblTitoloDatiLicenza.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitoloDatiLicenza.BackColor = System.Drawing.Color.Transparent
        Me.lblTitoloDatiLicenza.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblTitoloDatiLicenza.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.lblTitoloDatiLicenza.BackgroundStyle.BorderBottomWidth = 2
        Me.lblTitoloDatiLicenza.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTitoloDatiLicenza.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitoloDatiLicenza.ForeColor = System.Drawing.Color.Navy
        Me.lblTitoloDatiLicenza.Image = CType(resources.GetObject("lblTitoloDatiLicenza.Image"), System.Drawing.Image)
        Me.lblTitoloDatiLicenza.Location = New System.Drawing.Point(4, -1)
        Me.lblTitoloDatiLicenza.Margin = New System.Windows.Forms.Padding(4)
        Me.lblTitoloDatiLicenza.Name = "lblTitoloDatiLicenza"
        Me.lblTitoloDatiLicenza.PaddingRight = 2
        Me.lblTitoloDatiLicenza.Size = New System.Drawing.Size(783, 28)
        Me.lblTitoloDatiLicenza.TabIndex = 181
        Me.lblTitoloDatiLicenza.Text = "DATI LICENZA"
        '
        'cmdDelRiga
        '
        Me.cmdDelRiga.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdDelRiga.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelRiga.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdDelRiga.Enabled = False
        Me.cmdDelRiga.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelRiga.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Glow
        Me.cmdDelRiga.HoverImage = CType(resources.GetObject("cmdDelRiga.HoverImage"), System.Drawing.Image)
        Me.cmdDelRiga.Image = CType(resources.GetObject("cmdDelRiga.Image"), System.Drawing.Image)
        Me.cmdDelRiga.ImageTextSpacing = 2
        Me.cmdDelRiga.Location = New System.Drawing.Point(624, 325)
        Me.cmdDelRiga.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDelRiga.Name = "cmdDelRiga"
        Me.cmdDelRiga.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cmdDelRiga.Size = New System.Drawing.Size(174, 59)
        Me.cmdDelRiga.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.cmdDelRiga.TabIndex = 272
        Me.cmdDelRiga.Text = "CANCELLA RIGA SELEZIONATA"
        Me.cmdDelRiga.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdDelRiga.TextColor = System.Drawing.Color.Red
        '
        'cmdAddRiga
        '
        Me.cmdAddRiga.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdAddRiga.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddRiga.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdAddRiga.Enabled = False
        Me.cmdAddRiga.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddRiga.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Glow
        Me.cmdAddRiga.HoverImage = CType(resources.GetObject("cmdAddRiga.HoverImage"), System.Drawing.Image)
        Me.cmdAddRiga.Image = CType(resources.GetObject("cmdAddRiga.Image"), System.Drawing.Image)
        Me.cmdAddRiga.ImageTextSpacing = 2
        Me.cmdAddRiga.Location = New System.Drawing.Point(264, 325)
        Me.cmdAddRiga.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdAddRiga.Name = "cmdAddRiga"
        Me.cmdAddRiga.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cmdAddRiga.Size = New System.Drawing.Size(174, 59)
        Me.cmdAddRiga.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.cmdAddRiga.TabIndex = 273
        Me.cmdAddRiga.Text = "AGGIUNGI" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "EDITORE"
        Me.cmdAddRiga.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdAddRiga.TextColor = System.Drawing.Color.Navy
        Me.cmdAddRiga.Tooltip = "AGGIUNGI EDITORE PER CUI SI HA MANDATO"
        '
        'GroupPanel4
        '
        Me.GroupPanel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupPanel4.BackColor = System.Drawing.Color.White
        Me.GroupPanel4.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel4.Controls.Add(Me.SeparatorControl1)
        Me.GroupPanel4.Controls.Add(Me.LabelControl1)
        Me.GroupPanel4.Controls.Add(Me.Ck_Accesso_SEnzalogin)
        Me.GroupPanel4.Controls.Add(Me.CmdAssistenza)
        Me.GroupPanel4.Controls.Add(Me.ck_Accesso_CON_LOGIN)
        Me.GroupPanel4.Controls.Add(Me.CmdSalvaEstampa)
        Me.GroupPanel4.Controls.Add(Me.CmdSalvaEdEsci)
        Me.GroupPanel4.Controls.Add(Me.cmdEsci)
        Me.GroupPanel4.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel4.Location = New System.Drawing.Point(803, 387)
        Me.GroupPanel4.Name = "GroupPanel4"
        Me.GroupPanel4.Size = New System.Drawing.Size(172, 316)
        '
        '
        '
        Me.GroupPanel4.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel4.Style.BackColorGradientAngle = 90
        Me.GroupPanel4.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel4.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderBottomWidth = 1
        Me.GroupPanel4.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel4.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderLeftWidth = 1
        Me.GroupPanel4.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderRightWidth = 1
        Me.GroupPanel4.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel4.Style.BorderTopWidth = 1
        Me.GroupPanel4.Style.CornerDiameter = 4
        Me.GroupPanel4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel4.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel4.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel4.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel4.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel4.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel4.TabIndex = 275
        '
        'CmdAssistenza
        '
        Me.CmdAssistenza.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdAssistenza.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdAssistenza.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdAssistenza.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAssistenza.HoverImage = CType(resources.GetObject("CmdAssistenza.HoverImage"), System.Drawing.Image)
        Me.CmdAssistenza.Image = CType(resources.GetObject("CmdAssistenza.Image"), System.Drawing.Image)
        Me.CmdAssistenza.ImageTextSpacing = 2
        Me.CmdAssistenza.Location = New System.Drawing.Point(5, 213)
        Me.CmdAssistenza.Name = "CmdAssistenza"
        Me.CmdAssistenza.Size = New System.Drawing.Size(166, 48)
        Me.CmdAssistenza.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.CmdAssistenza.TabIndex = 252
        Me.CmdAssistenza.TabStop = False
        Me.CmdAssistenza.Text = "ASSISTENZA"
        Me.CmdAssistenza.TextColor = System.Drawing.Color.Navy
        '
        'CmdSalvaEstampa
        '
        Me.CmdSalvaEstampa.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdSalvaEstampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSalvaEstampa.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdSalvaEstampa.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalvaEstampa.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Glow
        Me.CmdSalvaEstampa.HoverImage = CType(resources.GetObject("CmdSalvaEstampa.HoverImage"), System.Drawing.Image)
        Me.CmdSalvaEstampa.Image = CType(resources.GetObject("CmdSalvaEstampa.Image"), System.Drawing.Image)
        Me.CmdSalvaEstampa.ImageTextSpacing = 2
        Me.CmdSalvaEstampa.Location = New System.Drawing.Point(5, 161)
        Me.CmdSalvaEstampa.Name = "CmdSalvaEstampa"
        Me.CmdSalvaEstampa.Size = New System.Drawing.Size(166, 48)
        Me.CmdSalvaEstampa.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.CmdSalvaEstampa.TabIndex = 251
        Me.CmdSalvaEstampa.Text = "SALVA E " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "STAMPA"
        Me.CmdSalvaEstampa.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.CmdSalvaEstampa.TextColor = System.Drawing.Color.Navy
        '
        'CmdSalvaEdEsci
        '
        Me.CmdSalvaEdEsci.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdSalvaEdEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSalvaEdEsci.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdSalvaEdEsci.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalvaEdEsci.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Glow
        Me.CmdSalvaEdEsci.HoverImage = CType(resources.GetObject("CmdSalvaEdEsci.HoverImage"), System.Drawing.Image)
        Me.CmdSalvaEdEsci.Image = CType(resources.GetObject("CmdSalvaEdEsci.Image"), System.Drawing.Image)
        Me.CmdSalvaEdEsci.ImageTextSpacing = 2
        Me.CmdSalvaEdEsci.Location = New System.Drawing.Point(5, 109)
        Me.CmdSalvaEdEsci.Name = "CmdSalvaEdEsci"
        Me.CmdSalvaEdEsci.Size = New System.Drawing.Size(166, 48)
        Me.CmdSalvaEdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.CmdSalvaEdEsci.TabIndex = 1
        Me.CmdSalvaEdEsci.Text = "&SALVA " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ED ESCI"
        Me.CmdSalvaEdEsci.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.CmdSalvaEdEsci.TextColor = System.Drawing.Color.Green
        '
        'Label_DatiAgenzia
        '
        Me.Label_DatiAgenzia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_DatiAgenzia.BackColor = System.Drawing.Color.Transparent
        Me.Label_DatiAgenzia.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_DatiAgenzia.BackgroundStyle.BorderBottomColor = System.Drawing.Color.DarkGreen
        Me.Label_DatiAgenzia.BackgroundStyle.BorderBottomWidth = 2
        Me.Label_DatiAgenzia.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_DatiAgenzia.BackgroundStyle.BorderTopColor = System.Drawing.Color.DarkGreen
        Me.Label_DatiAgenzia.BackgroundStyle.BorderTopWidth = 1
        Me.Label_DatiAgenzia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_DatiAgenzia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_DatiAgenzia.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label_DatiAgenzia.Image = CType(resources.GetObject("Label_DatiAgenzia.Image"), System.Drawing.Image)
        Me.Label_DatiAgenzia.Location = New System.Drawing.Point(0, 65)
        Me.Label_DatiAgenzia.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_DatiAgenzia.Name = "Label_DatiAgenzia"
        Me.Label_DatiAgenzia.PaddingRight = 2
        Me.Label_DatiAgenzia.Size = New System.Drawing.Size(973, 40)
        Me.Label_DatiAgenzia.TabIndex = 276
        Me.Label_DatiAgenzia.Text = "DATI AGENZIA ( 0 RECORD)"
        Me.Label_DatiAgenzia.WordWrap = True
        '
        'CmdDelTuttaTabella
        '
        Me.CmdDelTuttaTabella.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdDelTuttaTabella.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdDelTuttaTabella.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdDelTuttaTabella.Enabled = False
        Me.CmdDelTuttaTabella.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDelTuttaTabella.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Glow
        Me.CmdDelTuttaTabella.HoverImage = CType(resources.GetObject("CmdDelTuttaTabella.HoverImage"), System.Drawing.Image)
        Me.CmdDelTuttaTabella.Image = CType(resources.GetObject("CmdDelTuttaTabella.Image"), System.Drawing.Image)
        Me.CmdDelTuttaTabella.ImageTextSpacing = 2
        Me.CmdDelTuttaTabella.Location = New System.Drawing.Point(803, 325)
        Me.CmdDelTuttaTabella.Margin = New System.Windows.Forms.Padding(0)
        Me.CmdDelTuttaTabella.Name = "CmdDelTuttaTabella"
        Me.CmdDelTuttaTabella.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CmdDelTuttaTabella.Size = New System.Drawing.Size(174, 59)
        Me.CmdDelTuttaTabella.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.CmdDelTuttaTabella.TabIndex = 277
        Me.CmdDelTuttaTabella.Text = "CANCELLA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "LA TABELLA"
        Me.CmdDelTuttaTabella.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.CmdDelTuttaTabella.TextColor = System.Drawing.Color.Red
        '
        'CmdReload
        '
        Me.CmdReload.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdReload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdReload.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdReload.Enabled = False
        Me.CmdReload.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdReload.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Glow
        Me.CmdReload.HoverImage = CType(resources.GetObject("CmdReload.HoverImage"), System.Drawing.Image)
        Me.CmdReload.Image = CType(resources.GetObject("CmdReload.Image"), System.Drawing.Image)
        Me.CmdReload.ImageTextSpacing = 2
        Me.CmdReload.Location = New System.Drawing.Point(444, 325)
        Me.CmdReload.Margin = New System.Windows.Forms.Padding(0)
        Me.CmdReload.Name = "CmdReload"
        Me.CmdReload.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.CmdReload.Size = New System.Drawing.Size(174, 59)
        Me.CmdReload.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.CmdReload.TabIndex = 278
        Me.CmdReload.Text = "RICARICA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CONF. INIZIALE"
        Me.CmdReload.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.CmdReload.TextColor = System.Drawing.Color.Navy
        '
        'WaitManager
        '
        Me.WaitManager.ClosingDelay = 500
        '
        'SLE_Agenzia
        '
        Me.SLE_Agenzia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SLE_Agenzia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SLE_Agenzia.EditValue = "-- Selezionare Agenzia -- "
        Me.SLE_Agenzia.Location = New System.Drawing.Point(215, 33)
        Me.SLE_Agenzia.Name = "SLE_Agenzia"
        Me.SLE_Agenzia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SLE_Agenzia.Properties.Appearance.Options.UseFont = True
        SearchLookUpEditImageOptions1.ImageUri.Uri = "outlook%20inspired/about"
        SearchLookUpEditImageOptions1.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.SLE_Agenzia.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.[Delete], "", -1, True, True, False, SearchLookUpEditImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Clicca per Annullare il Filtro", "DEL", Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.SLE_Agenzia.Properties.NullText = "-- Selezionare Agenzia -- "
        Me.SLE_Agenzia.Properties.NullValuePrompt = "-- Selezionare Agenzia -- "
        Me.SLE_Agenzia.Properties.PopupView = Me.GridView2
        Me.SLE_Agenzia.Size = New System.Drawing.Size(570, 28)
        Me.SLE_Agenzia.TabIndex = 279
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'txtCodAgenzia
        '
        Me.txtCodAgenzia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCodAgenzia.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCodAgenzia.Border.Class = "TextBoxBorder"
        Me.txtCodAgenzia.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCodAgenzia.ButtonCustom.Tooltip = ""
        Me.txtCodAgenzia.ButtonCustom2.Enabled = False
        Me.txtCodAgenzia.ButtonCustom2.Tooltip = ""
        Me.txtCodAgenzia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodAgenzia.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodAgenzia.FocusHighlightEnabled = True
        Me.txtCodAgenzia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodAgenzia.ForeColor = System.Drawing.Color.Black
        Me.txtCodAgenzia.HideSelection = False
        Me.txtCodAgenzia.Location = New System.Drawing.Point(887, 71)
        Me.txtCodAgenzia.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodAgenzia.MaxLength = 10
        Me.txtCodAgenzia.Name = "txtCodAgenzia"
        Me.txtCodAgenzia.ReadOnly = True
        Me.txtCodAgenzia.Size = New System.Drawing.Size(90, 26)
        Me.txtCodAgenzia.TabIndex = 182
        Me.txtCodAgenzia.TabStop = False
        Me.txtCodAgenzia.Visible = False
        Me.txtCodAgenzia.WatermarkColor = System.Drawing.Color.Gray
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.BackColor = System.Drawing.Color.Transparent
        Me.SeparatorControl1.LineColor = System.Drawing.Color.RoyalBlue
        Me.SeparatorControl1.Location = New System.Drawing.Point(5, 92)
        Me.SeparatorControl1.Margin = New System.Windows.Forms.Padding(1)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Padding = New System.Windows.Forms.Padding(1)
        Me.SeparatorControl1.Size = New System.Drawing.Size(162, 14)
        Me.SeparatorControl1.TabIndex = 293
        '
        'Frm_registrazione
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(978, 703)
        Me.ControlBox = False
        Me.Controls.Add(Me.SLE_Agenzia)
        Me.Controls.Add(Me.URicerche_AGENZIA)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.TxtNumSoci)
        Me.Controls.Add(Me.txtCodAgenzia)
        Me.Controls.Add(Me.Label_Info)
        Me.Controls.Add(Me.Label_DatiAgenzia)
        Me.Controls.Add(Me.Label_RicercaProvincia)
        Me.Controls.Add(Me.CmdReload)
        Me.Controls.Add(Me.CmdDelTuttaTabella)
        Me.Controls.Add(Me.GroupPanel4)
        Me.Controls.Add(Me.cmdAddRiga)
        Me.Controls.Add(Me.cmdDelRiga)
        Me.Controls.Add(Me.grPanel_DatiLicenza)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.dgvEditori)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_registrazione"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GESTIONE LICENZE SOCIO ANNO XXXX"
        CType(Me.dgvEditori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel1.ResumeLayout(False)
        Me.grPanel_DatiLicenza.ResumeLayout(False)
        CType(Me.Ck_Accesso_SEnzalogin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ck_Accesso_CON_LOGIN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel4.ResumeLayout(False)
        CType(Me.SLE_Agenzia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
