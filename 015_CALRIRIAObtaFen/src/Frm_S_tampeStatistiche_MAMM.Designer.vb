<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_S_tampeStatistiche_MAMM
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim igc_IDSEL As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim igc_Provincia As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim igc_Descri As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim igc_nomeprovincia As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_S_tampeStatistiche_MAMM))
        Dim igc_Codice As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim igc_cod As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim igC_SIGLAMateria As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim igc_Priorita As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim igc_IdSi As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim igc_TelSogg As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim igC_ElencoFatt As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim igC_SelComune As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim igC_Comune As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim igC_Cap As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim igC_IdProvinciaComune As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim igC_IdComune As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.IGridMaterieCol3ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGridMaterie = New EvteRio.Windows.iGridLib.iGrid()
        Me.URicerche = New ucRicerche()
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.CmStampElenco = New DevComponents.DotNetBar.ButtonX()
        Me.ck_StampaMAMM = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Panel_TipoStampa = New DevComponents.DotNetBar.PanelEx()
        Me.ck_StampaMAMS = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_StampaRiepilogo = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.Panel_TOP = New DevComponents.DotNetBar.PanelEx()
        Me.panel_Atridati = New DevComponents.DotNetBar.ExpandablePanel()
        Me.IGridProvince = New EvteRio.Windows.iGridLib.iGrid()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.TextRicercaProvince = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmd_DeselezionaTuttiPROV = New DevComponents.DotNetBar.ButtonX()
        Me.cmd_DeselezionaTutti = New DevComponents.DotNetBar.ButtonX()
        Me.cmd_SelezionaTutti_PROV = New DevComponents.DotNetBar.ButtonX()
        Me.cmd_SelezionaTutti = New DevComponents.DotNetBar.ButtonX()
        Me.Label_ElencoComuni = New DevComponents.DotNetBar.LabelX()
        Me.Cmd_InvertiSelezione = New DevComponents.DotNetBar.ButtonX()
        Me.TxtRicercaPerComune = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.dgvComuni = New EvteRio.Windows.iGridLib.iGrid()
        Me.Panel_Right = New System.Windows.Forms.Panel()
        Me.SLE_SubAgente = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Panel_GrigliaMaterie = New DevComponents.DotNetBar.PanelEx()
        Me.cmd_SelezionaMaterie = New DevComponents.DotNetBar.ButtonX()
        Me.cmd_SelezionaTuttiMaterie = New DevComponents.DotNetBar.ButtonX()
        Me.Panel_PulsantiGrigliaSCuole = New DevComponents.DotNetBar.PanelEx()
        Me.cmd_SelezionaScuole = New DevComponents.DotNetBar.ButtonX()
        Me.cmd_SelezionaTuttiSCuole = New DevComponents.DotNetBar.ButtonX()
        Me.Label_Tit_ElencoMaterie = New DevComponents.DotNetBar.LabelX()
        Me.UGrigliaScuola = New CALRIRIA.GRIGLIA.uc.ucGriglia()
        Me.WaitManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm), True, True)
        Me.igC_Checked = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        CType(Me.IGridMaterie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_TipoStampa.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.Panel_TOP.SuspendLayout()
        Me.panel_Atridati.SuspendLayout()
        CType(Me.IGridProvince, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvComuni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Right.SuspendLayout()
        CType(Me.SLE_SubAgente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_GrigliaMaterie.SuspendLayout()
        Me.Panel_PulsantiGrigliaSCuole.SuspendLayout()
        Me.SuspendLayout()
        '
        'IGridMaterie
        '
        Me.IGridMaterie.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.IGridMaterie.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.IGridMaterie.BackColorEvenRows = System.Drawing.Color.White
        Me.IGridMaterie.BackColorOddRows = System.Drawing.Color.White
        Me.IGridMaterie.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.IGridMaterie.BorderColor = System.Drawing.Color.Green
        Me.IGridMaterie.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Flat
        Me.IGridMaterie.BorderWidth = 2
        igc_IDSEL.CellStyle = Me.igC_Checked
        igc_IDSEL.Key = "SEL"
        igc_IDSEL.Text = "SEL"
        igc_IDSEL.Width = 48
        igc_Provincia.Key = "SIGLA"
        igc_Provincia.Text = "Sigla"
        igc_Provincia.Visible = False
        igc_Provincia.Width = 72
        igc_Descri.ColHdrStyle = Me.IGridMaterieCol3ColHdrStyle
        igc_Descri.Key = "Descri"
        igc_Descri.Text = "Descrizione"
        igc_Descri.Width = 210
        igc_nomeprovincia.ColHdrStyle = Me.IGridMaterieCol3ColHdrStyle
        igc_nomeprovincia.Key = "Cod"
        igc_nomeprovincia.Visible = False
        Me.IGridMaterie.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {igc_IDSEL, igc_Provincia, igc_Descri, igc_nomeprovincia})
        Me.IGridMaterie.DefaultAutoGroupRow.Expanded = False
        Me.IGridMaterie.DefaultAutoGroupRow.Height = 24
        Me.IGridMaterie.DefaultRow.Height = 24
        Me.IGridMaterie.DefaultRow.NormalCellHeight = 24
        Me.IGridMaterie.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGridMaterie.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.IGridMaterie.Header.Height = 27
        Me.IGridMaterie.LayoutObject.Flags = CType((((((EvteRio.Windows.iGridLib.iGLayoutFlags.RowsOn Or EvteRio.Windows.iGridLib.iGLayoutFlags.ColumnsOn) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Sizing) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Moving) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Hiding) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Sorting), EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.IGridMaterie.Location = New System.Drawing.Point(4, 83)
        Me.IGridMaterie.Margin = New System.Windows.Forms.Padding(4)
        Me.IGridMaterie.Name = "IGridMaterie"
        Me.IGridMaterie.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.IGridMaterie.RowHeader.Width = 30
        Me.IGridMaterie.RowMode = True
        Me.IGridMaterie.RowModeHasCurCell = True
        Me.IGridMaterie.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.CurCellAndClick
        Me.IGridMaterie.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.IGridMaterie.ScrollGroupRows = True
        Me.IGridMaterie.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridMaterie.SelCellsForeColor = System.Drawing.Color.Navy
        Me.IGridMaterie.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiRangeCell
        Me.IGridMaterie.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridMaterie.SelRowsForeColor = System.Drawing.Color.Navy
        Me.IGridMaterie.Size = New System.Drawing.Size(350, 362)
        Me.IGridMaterie.TabIndex = 251
        Me.IGridMaterie.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.IGridMaterie.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.IGridMaterie.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.IGridMaterie.Visible = False
        Me.IGridMaterie.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, EvteRio.Windows.iGridLib.iGActions.ScrollToBegin, -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, EvteRio.Windows.iGridLib.iGActions.ScrollToEnd, -1, "Vai All'ultima Riga", True, Nothing)})
        Me.IGridMaterie.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Always
        '
        'URicerche
        '
        Me.URicerche.BackColor = System.Drawing.Color.White
        Me.URicerche.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.URicerche.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.URicerche.Location = New System.Drawing.Point(141, 201)
        Me.URicerche.Name = "URicerche"
        Me.URicerche.Size = New System.Drawing.Size(356, 132)
        Me.URicerche.TabIndex = 264
        Me.URicerche.Visible = False
        '
        'cmdEsci
        '
        Me.cmdEsci.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEsci.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdEsci.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdEsci.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsci.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdEsci.HoverImage = CType(resources.GetObject("cmdEsci.HoverImage"), System.Drawing.Image)
        Me.cmdEsci.Image = CType(resources.GetObject("cmdEsci.Image"), System.Drawing.Image)
        Me.cmdEsci.ImageTextSpacing = 5
        Me.cmdEsci.Location = New System.Drawing.Point(1308, 66)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(122, 59)
        Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdEsci.TabIndex = 110
        Me.cmdEsci.TabStop = False
        Me.cmdEsci.Text = "ESCI"
        Me.cmdEsci.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
        '
        'CmStampElenco
        '
        Me.CmStampElenco.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmStampElenco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmStampElenco.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmStampElenco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmStampElenco.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmStampElenco.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CmStampElenco.HoverImage = CType(resources.GetObject("CmStampElenco.HoverImage"), System.Drawing.Image)
        Me.CmStampElenco.Image = CType(resources.GetObject("CmStampElenco.Image"), System.Drawing.Image)
        Me.CmStampElenco.ImageTextSpacing = 10
        Me.CmStampElenco.Location = New System.Drawing.Point(1308, 3)
        Me.CmStampElenco.Name = "CmStampElenco"
        Me.CmStampElenco.Size = New System.Drawing.Size(122, 59)
        Me.CmStampElenco.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.CmStampElenco.TabIndex = 111
        Me.CmStampElenco.Text = "Avvia Stampa"
        Me.CmStampElenco.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.CmStampElenco.TextColor = System.Drawing.SystemColors.Highlight
        '
        'ck_StampaMAMM
        '
        Me.ck_StampaMAMM.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ck_StampaMAMM.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_StampaMAMM.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ck_StampaMAMM.Checked = True
        Me.ck_StampaMAMM.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_StampaMAMM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck_StampaMAMM.CheckValue = "Y"
        Me.ck_StampaMAMM.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_StampaMAMM.Location = New System.Drawing.Point(4, 34)
        Me.ck_StampaMAMM.Name = "ck_StampaMAMM"
        Me.ck_StampaMAMM.Size = New System.Drawing.Size(441, 23)
        Me.ck_StampaMAMM.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ck_StampaMAMM.TabIndex = 265
        Me.ck_StampaMAMM.Tag = ""
        Me.ck_StampaMAMM.Text = "STAMPA M.A.M.M. (Modello Adozioni Manuali Medie)"
        Me.ck_StampaMAMM.TextColor = System.Drawing.Color.Green
        '
        'Panel_TipoStampa
        '
        Me.Panel_TipoStampa.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_TipoStampa.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.Panel_TipoStampa.Controls.Add(Me.ck_StampaMAMS)
        Me.Panel_TipoStampa.Controls.Add(Me.Ck_StampaRiepilogo)
        Me.Panel_TipoStampa.Controls.Add(Me.LabelX17)
        Me.Panel_TipoStampa.Controls.Add(Me.ck_StampaMAMM)
        Me.Panel_TipoStampa.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_TipoStampa.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_TipoStampa.Location = New System.Drawing.Point(3, 3)
        Me.Panel_TipoStampa.Name = "Panel_TipoStampa"
        Me.Panel_TipoStampa.Size = New System.Drawing.Size(451, 127)
        '
        '
        '
        Me.Panel_TipoStampa.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_TipoStampa.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_TipoStampa.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_TipoStampa.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Panel_TipoStampa.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_TipoStampa.Style.GradientAngle = 90
        Me.Panel_TipoStampa.TabIndex = 266
        Me.Panel_TipoStampa.TabStop = True
        '
        'ck_StampaMAMS
        '
        Me.ck_StampaMAMS.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ck_StampaMAMS.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_StampaMAMS.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ck_StampaMAMS.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_StampaMAMS.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_StampaMAMS.Location = New System.Drawing.Point(4, 92)
        Me.ck_StampaMAMS.Name = "ck_StampaMAMS"
        Me.ck_StampaMAMS.Size = New System.Drawing.Size(441, 23)
        Me.ck_StampaMAMS.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ck_StampaMAMS.TabIndex = 267
        Me.ck_StampaMAMS.Tag = ""
        Me.ck_StampaMAMS.Text = "STAMPA x ANNO di 1° ADOZ. (SOLO SUPERIORI)"
        Me.ck_StampaMAMS.TextColor = System.Drawing.Color.Red
        '
        'Ck_StampaRiepilogo
        '
        Me.Ck_StampaRiepilogo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Ck_StampaRiepilogo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_StampaRiepilogo.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_StampaRiepilogo.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_StampaRiepilogo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck_StampaRiepilogo.Location = New System.Drawing.Point(4, 63)
        Me.Ck_StampaRiepilogo.Name = "Ck_StampaRiepilogo"
        Me.Ck_StampaRiepilogo.Size = New System.Drawing.Size(441, 23)
        Me.Ck_StampaRiepilogo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.Ck_StampaRiepilogo.TabIndex = 266
        Me.Ck_StampaRiepilogo.Tag = ""
        Me.Ck_StampaRiepilogo.Text = "STAMPA RIEPILOGO CAMBI MEDIE X MATERIA"
        Me.Ck_StampaRiepilogo.TextColor = System.Drawing.Color.Red
        '
        'LabelX17
        '
        Me.LabelX17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX17.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX17.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX17.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX17.ForeColor = System.Drawing.Color.Navy
        Me.LabelX17.Image = CType(resources.GetObject("LabelX17.Image"), System.Drawing.Image)
        Me.LabelX17.Location = New System.Drawing.Point(4, 4)
        Me.LabelX17.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.PaddingRight = 2
        Me.LabelX17.Size = New System.Drawing.Size(441, 23)
        Me.LabelX17.TabIndex = 179
        Me.LabelX17.Text = "Tipo Stampa :"
        Me.LabelX17.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'PanelEx1
        '
        Me.PanelEx1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx1.Controls.Add(Me.LabelX2)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelEx1.Location = New System.Drawing.Point(460, 3)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(842, 127)
        '
        '
        '
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 267
        Me.PanelEx1.TabStop = True
        '
        'LabelX2
        '
        Me.LabelX2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX2.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX2.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.Navy
        Me.LabelX2.Image = CType(resources.GetObject("LabelX2.Image"), System.Drawing.Image)
        Me.LabelX2.Location = New System.Drawing.Point(4, 4)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.PaddingRight = 2
        Me.LabelX2.Size = New System.Drawing.Size(832, 23)
        Me.LabelX2.TabIndex = 179
        Me.LabelX2.Text = "Filtri Applicati :"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'Panel_TOP
        '
        Me.Panel_TOP.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_TOP.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.Panel_TOP.Controls.Add(Me.PanelEx1)
        Me.Panel_TOP.Controls.Add(Me.CmStampElenco)
        Me.Panel_TOP.Controls.Add(Me.Panel_TipoStampa)
        Me.Panel_TOP.Controls.Add(Me.cmdEsci)
        Me.Panel_TOP.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_TOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_TOP.Location = New System.Drawing.Point(0, 0)
        Me.Panel_TOP.Name = "Panel_TOP"
        Me.Panel_TOP.Size = New System.Drawing.Size(1433, 130)
        '
        '
        '
        Me.Panel_TOP.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_TOP.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_TOP.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_TOP.Style.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_TOP.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_TOP.Style.GradientAngle = 90
        '
        '
        '
        Me.Panel_TOP.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_TOP.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        '
        '
        '
        Me.Panel_TOP.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_TOP.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.Panel_TOP.TabIndex = 268
        '
        'panel_Atridati
        '
        Me.panel_Atridati.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panel_Atridati.CanvasColor = System.Drawing.SystemColors.Control
        Me.panel_Atridati.CollapseDirection = DevComponents.DotNetBar.eCollapseDirection.LeftToRight
        Me.panel_Atridati.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.panel_Atridati.Controls.Add(Me.IGridProvince)
        Me.panel_Atridati.Controls.Add(Me.LabelX3)
        Me.panel_Atridati.Controls.Add(Me.TextRicercaProvince)
        Me.panel_Atridati.Controls.Add(Me.cmd_DeselezionaTuttiPROV)
        Me.panel_Atridati.Controls.Add(Me.cmd_DeselezionaTutti)
        Me.panel_Atridati.Controls.Add(Me.cmd_SelezionaTutti_PROV)
        Me.panel_Atridati.Controls.Add(Me.cmd_SelezionaTutti)
        Me.panel_Atridati.Controls.Add(Me.Label_ElencoComuni)
        Me.panel_Atridati.Controls.Add(Me.Cmd_InvertiSelezione)
        Me.panel_Atridati.Controls.Add(Me.TxtRicercaPerComune)
        Me.panel_Atridati.Controls.Add(Me.dgvComuni)
        Me.panel_Atridati.DisabledBackColor = System.Drawing.Color.Empty
        Me.panel_Atridati.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panel_Atridati.HideControlsWhenCollapsed = True
        Me.panel_Atridati.Location = New System.Drawing.Point(0, 136)
        Me.panel_Atridati.Name = "panel_Atridati"
        Me.panel_Atridati.ShowFocusRectangle = True
        Me.panel_Atridati.Size = New System.Drawing.Size(520, 489)
        '
        '
        '
        Me.panel_Atridati.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panel_Atridati.Style.BackColor1.Color = System.Drawing.Color.White
        Me.panel_Atridati.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.Style.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.panel_Atridati.Style.BorderWidth = 2
        Me.panel_Atridati.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.panel_Atridati.Style.GradientAngle = 90
        Me.panel_Atridati.Style.TextTrimming = System.Drawing.StringTrimming.Word
        Me.panel_Atridati.Style.WordWrap = True
        '
        '
        '
        Me.panel_Atridati.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.StyleMouseDown.BorderWidth = 2
        '
        '
        '
        Me.panel_Atridati.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.StyleMouseOver.BorderColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TabIndex = 269
        Me.panel_Atridati.ThemeAware = True
        '
        '
        '
        Me.panel_Atridati.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.panel_Atridati.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.TitleStyle.BorderColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TitleStyle.BorderWidth = 2
        Me.panel_Atridati.TitleStyle.Font = New System.Drawing.Font("Tahoma", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panel_Atridati.TitleStyle.ForeColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TitleStyle.GradientAngle = 90
        '
        '
        '
        Me.panel_Atridati.TitleStyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.TitleStyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TitleStyleMouseDown.ForeColor.Color = System.Drawing.Color.Green
        '
        '
        '
        Me.panel_Atridati.TitleStyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.TitleStyleMouseOver.BorderColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TitleText = "PANNELLO RICERCA"
        '
        'IGridProvince
        '
        Me.IGridProvince.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.IGridProvince.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.IGridProvince.BackColorEvenRows = System.Drawing.Color.White
        Me.IGridProvince.BackColorOddRows = System.Drawing.Color.White
        Me.IGridProvince.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.IGridProvince.BorderColor = System.Drawing.Color.Green
        Me.IGridProvince.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Flat
        igc_Codice.CellStyle = Me.igC_Checked
        igc_Codice.Key = "SEL"
        igc_Codice.Text = "SEL"
        igc_Codice.Width = 55
        igc_cod.Key = "Provincia"
        igc_cod.Text = "Prov."
        igc_cod.Width = 50
        igC_SIGLAMateria.Key = "Idprovincia"
        igC_SIGLAMateria.Visible = False
        igc_Priorita.Key = "nomeprovincia"
        igc_Priorita.Visible = False
        igc_IdSi.Key = "scuoleEE"
        igc_IdSi.Visible = False
        igc_TelSogg.Key = "scuoleMM"
        igc_TelSogg.Visible = False
        igC_ElencoFatt.Key = "scuoleSU"
        igC_ElencoFatt.Visible = False
        Me.IGridProvince.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {igc_Codice, igc_cod, igC_SIGLAMateria, igc_Priorita, igc_IdSi, igc_TelSogg, igC_ElencoFatt})
        Me.IGridProvince.DefaultAutoGroupRow.Expanded = False
        Me.IGridProvince.DefaultAutoGroupRow.Height = 24
        Me.IGridProvince.DefaultRow.Height = 24
        Me.IGridProvince.DefaultRow.NormalCellHeight = 24
        Me.IGridProvince.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGridProvince.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.IGridProvince.Header.Height = 27
        Me.IGridProvince.LayoutObject.Flags = CType((((((EvteRio.Windows.iGridLib.iGLayoutFlags.RowsOn Or EvteRio.Windows.iGridLib.iGLayoutFlags.ColumnsOn) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Sizing) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Moving) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Hiding) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Sorting), EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.IGridProvince.Location = New System.Drawing.Point(0, 96)
        Me.IGridProvince.Margin = New System.Windows.Forms.Padding(4)
        Me.IGridProvince.Name = "IGridProvince"
        Me.IGridProvince.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.IGridProvince.RowHeader.Width = 30
        Me.IGridProvince.RowMode = True
        Me.IGridProvince.RowModeHasCurCell = True
        Me.IGridProvince.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.CurCellAndClick
        Me.IGridProvince.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.IGridProvince.ScrollGroupRows = True
        Me.IGridProvince.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridProvince.SelCellsForeColor = System.Drawing.Color.Navy
        Me.IGridProvince.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiRangeCell
        Me.IGridProvince.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridProvince.SelRowsForeColor = System.Drawing.Color.Navy
        Me.IGridProvince.Size = New System.Drawing.Size(134, 325)
        Me.IGridProvince.TabIndex = 261
        Me.IGridProvince.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.IGridProvince.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.IGridProvince.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.IGridProvince.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, EvteRio.Windows.iGridLib.iGActions.ScrollToBegin, -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, EvteRio.Windows.iGridLib.iGActions.ScrollToEnd, -1, "Vai All'ultima Riga", True, Nothing)})
        Me.IGridProvince.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Always
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX3.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX3.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.Navy
        Me.LabelX3.Image = CType(resources.GetObject("LabelX3.Image"), System.Drawing.Image)
        Me.LabelX3.Location = New System.Drawing.Point(0, 31)
        Me.LabelX3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.PaddingRight = 2
        Me.LabelX3.Size = New System.Drawing.Size(134, 23)
        Me.LabelX3.TabIndex = 249
        Me.LabelX3.Text = "Prov. Abilitate"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'TextRicercaProvince
        '
        Me.TextRicercaProvince.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextRicercaProvince.Border.Class = "TextBoxBorder"
        Me.TextRicercaProvince.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextRicercaProvince.ButtonCustom.Image = CType(resources.GetObject("TextRicercaProvince.ButtonCustom.Image"), System.Drawing.Image)
        Me.TextRicercaProvince.ButtonCustom.Tooltip = ""
        Me.TextRicercaProvince.ButtonCustom.Visible = True
        Me.TextRicercaProvince.ButtonCustom2.Tooltip = ""
        Me.TextRicercaProvince.DisabledBackColor = System.Drawing.Color.White
        Me.TextRicercaProvince.FocusHighlightEnabled = True
        Me.TextRicercaProvince.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextRicercaProvince.ForeColor = System.Drawing.Color.Black
        Me.TextRicercaProvince.HideSelection = False
        Me.TextRicercaProvince.Location = New System.Drawing.Point(0, 62)
        Me.TextRicercaProvince.Margin = New System.Windows.Forms.Padding(4)
        Me.TextRicercaProvince.MaxLength = 50
        Me.TextRicercaProvince.Name = "TextRicercaProvince"
        Me.TextRicercaProvince.Size = New System.Drawing.Size(134, 26)
        Me.TextRicercaProvince.TabIndex = 0
        Me.TextRicercaProvince.WatermarkColor = System.Drawing.Color.Gray
        Me.TextRicercaProvince.WatermarkText = "Ricerca per Provincia"
        '
        'cmd_DeselezionaTuttiPROV
        '
        Me.cmd_DeselezionaTuttiPROV.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_DeselezionaTuttiPROV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_DeselezionaTuttiPROV.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd_DeselezionaTuttiPROV.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_DeselezionaTuttiPROV.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_DeselezionaTuttiPROV.HoverImage = CType(resources.GetObject("cmd_DeselezionaTuttiPROV.HoverImage"), System.Drawing.Image)
        Me.cmd_DeselezionaTuttiPROV.Image = CType(resources.GetObject("cmd_DeselezionaTuttiPROV.Image"), System.Drawing.Image)
        Me.cmd_DeselezionaTuttiPROV.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmd_DeselezionaTuttiPROV.ImageTextSpacing = 2
        Me.cmd_DeselezionaTuttiPROV.Location = New System.Drawing.Point(0, 458)
        Me.cmd_DeselezionaTuttiPROV.Name = "cmd_DeselezionaTuttiPROV"
        Me.cmd_DeselezionaTuttiPROV.Size = New System.Drawing.Size(134, 28)
        Me.cmd_DeselezionaTuttiPROV.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmd_DeselezionaTuttiPROV.TabIndex = 260
        Me.cmd_DeselezionaTuttiPROV.TabStop = False
        Me.cmd_DeselezionaTuttiPROV.Text = "Des. Tutti"
        Me.cmd_DeselezionaTuttiPROV.TextColor = System.Drawing.Color.Red
        '
        'cmd_DeselezionaTutti
        '
        Me.cmd_DeselezionaTutti.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_DeselezionaTutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_DeselezionaTutti.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd_DeselezionaTutti.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_DeselezionaTutti.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_DeselezionaTutti.HoverImage = CType(resources.GetObject("cmd_DeselezionaTutti.HoverImage"), System.Drawing.Image)
        Me.cmd_DeselezionaTutti.Image = CType(resources.GetObject("cmd_DeselezionaTutti.Image"), System.Drawing.Image)
        Me.cmd_DeselezionaTutti.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmd_DeselezionaTutti.ImageTextSpacing = 2
        Me.cmd_DeselezionaTutti.Location = New System.Drawing.Point(342, 458)
        Me.cmd_DeselezionaTutti.Name = "cmd_DeselezionaTutti"
        Me.cmd_DeselezionaTutti.Padding = New System.Windows.Forms.Padding(0, 0, 50, 0)
        Me.cmd_DeselezionaTutti.Size = New System.Drawing.Size(173, 28)
        Me.cmd_DeselezionaTutti.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmd_DeselezionaTutti.TabIndex = 257
        Me.cmd_DeselezionaTutti.TabStop = False
        Me.cmd_DeselezionaTutti.Text = "Deseleziona Tutti"
        Me.cmd_DeselezionaTutti.TextColor = System.Drawing.Color.Red
        '
        'cmd_SelezionaTutti_PROV
        '
        Me.cmd_SelezionaTutti_PROV.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_SelezionaTutti_PROV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_SelezionaTutti_PROV.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd_SelezionaTutti_PROV.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_SelezionaTutti_PROV.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_SelezionaTutti_PROV.HoverImage = CType(resources.GetObject("cmd_SelezionaTutti_PROV.HoverImage"), System.Drawing.Image)
        Me.cmd_SelezionaTutti_PROV.Image = CType(resources.GetObject("cmd_SelezionaTutti_PROV.Image"), System.Drawing.Image)
        Me.cmd_SelezionaTutti_PROV.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmd_SelezionaTutti_PROV.ImageTextSpacing = 2
        Me.cmd_SelezionaTutti_PROV.Location = New System.Drawing.Point(0, 427)
        Me.cmd_SelezionaTutti_PROV.Name = "cmd_SelezionaTutti_PROV"
        Me.cmd_SelezionaTutti_PROV.Size = New System.Drawing.Size(134, 28)
        Me.cmd_SelezionaTutti_PROV.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmd_SelezionaTutti_PROV.TabIndex = 259
        Me.cmd_SelezionaTutti_PROV.TabStop = False
        Me.cmd_SelezionaTutti_PROV.Text = "Sel. Tutti"
        Me.cmd_SelezionaTutti_PROV.TextColor = System.Drawing.SystemColors.Highlight
        Me.cmd_SelezionaTutti_PROV.Tooltip = "Seleziona Tutte le Righe"
        '
        'cmd_SelezionaTutti
        '
        Me.cmd_SelezionaTutti.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_SelezionaTutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_SelezionaTutti.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd_SelezionaTutti.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_SelezionaTutti.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_SelezionaTutti.HoverImage = CType(resources.GetObject("cmd_SelezionaTutti.HoverImage"), System.Drawing.Image)
        Me.cmd_SelezionaTutti.Image = CType(resources.GetObject("cmd_SelezionaTutti.Image"), System.Drawing.Image)
        Me.cmd_SelezionaTutti.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmd_SelezionaTutti.ImageTextSpacing = 2
        Me.cmd_SelezionaTutti.Location = New System.Drawing.Point(142, 458)
        Me.cmd_SelezionaTutti.Name = "cmd_SelezionaTutti"
        Me.cmd_SelezionaTutti.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.cmd_SelezionaTutti.Size = New System.Drawing.Size(173, 28)
        Me.cmd_SelezionaTutti.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmd_SelezionaTutti.TabIndex = 256
        Me.cmd_SelezionaTutti.TabStop = False
        Me.cmd_SelezionaTutti.Text = "Seleziona Tutti"
        Me.cmd_SelezionaTutti.TextColor = System.Drawing.SystemColors.Highlight
        '
        'Label_ElencoComuni
        '
        Me.Label_ElencoComuni.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_ElencoComuni.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_ElencoComuni.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.Label_ElencoComuni.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_ElencoComuni.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_ElencoComuni.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ElencoComuni.ForeColor = System.Drawing.Color.Navy
        Me.Label_ElencoComuni.Image = CType(resources.GetObject("Label_ElencoComuni.Image"), System.Drawing.Image)
        Me.Label_ElencoComuni.Location = New System.Drawing.Point(142, 31)
        Me.Label_ElencoComuni.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_ElencoComuni.Name = "Label_ElencoComuni"
        Me.Label_ElencoComuni.PaddingRight = 2
        Me.Label_ElencoComuni.Size = New System.Drawing.Size(373, 23)
        Me.Label_ElencoComuni.TabIndex = 254
        Me.Label_ElencoComuni.Text = "Elenco Comuni"
        Me.Label_ElencoComuni.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'Cmd_InvertiSelezione
        '
        Me.Cmd_InvertiSelezione.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Cmd_InvertiSelezione.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Cmd_InvertiSelezione.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Cmd_InvertiSelezione.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_InvertiSelezione.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.Cmd_InvertiSelezione.HoverImage = CType(resources.GetObject("Cmd_InvertiSelezione.HoverImage"), System.Drawing.Image)
        Me.Cmd_InvertiSelezione.Image = CType(resources.GetObject("Cmd_InvertiSelezione.Image"), System.Drawing.Image)
        Me.Cmd_InvertiSelezione.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.Cmd_InvertiSelezione.ImageTextSpacing = 10
        Me.Cmd_InvertiSelezione.Location = New System.Drawing.Point(142, 427)
        Me.Cmd_InvertiSelezione.Name = "Cmd_InvertiSelezione"
        Me.Cmd_InvertiSelezione.Size = New System.Drawing.Size(373, 28)
        Me.Cmd_InvertiSelezione.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.Cmd_InvertiSelezione.TabIndex = 255
        Me.Cmd_InvertiSelezione.TabStop = False
        Me.Cmd_InvertiSelezione.Text = "Inverti Selezione"
        Me.Cmd_InvertiSelezione.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.Cmd_InvertiSelezione.TextColor = System.Drawing.SystemColors.Highlight
        '
        'TxtRicercaPerComune
        '
        Me.TxtRicercaPerComune.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtRicercaPerComune.Border.Class = "TextBoxBorder"
        Me.TxtRicercaPerComune.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtRicercaPerComune.ButtonCustom.Image = CType(resources.GetObject("TxtRicercaPerComune.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtRicercaPerComune.ButtonCustom.Tooltip = ""
        Me.TxtRicercaPerComune.ButtonCustom.Visible = True
        Me.TxtRicercaPerComune.ButtonCustom2.Tooltip = ""
        Me.TxtRicercaPerComune.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRicercaPerComune.FocusHighlightEnabled = True
        Me.TxtRicercaPerComune.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRicercaPerComune.ForeColor = System.Drawing.Color.Black
        Me.TxtRicercaPerComune.HideSelection = False
        Me.TxtRicercaPerComune.Location = New System.Drawing.Point(142, 62)
        Me.TxtRicercaPerComune.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtRicercaPerComune.MaxLength = 55
        Me.TxtRicercaPerComune.Name = "TxtRicercaPerComune"
        Me.TxtRicercaPerComune.Size = New System.Drawing.Size(373, 26)
        Me.TxtRicercaPerComune.TabIndex = 1
        Me.TxtRicercaPerComune.WatermarkColor = System.Drawing.Color.Gray
        Me.TxtRicercaPerComune.WatermarkText = "Ricerca per Comune"
        '
        'dgvComuni
        '
        Me.dgvComuni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgvComuni.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.dgvComuni.BackColorEvenRows = System.Drawing.Color.White
        Me.dgvComuni.BackColorOddRows = System.Drawing.Color.White
        Me.dgvComuni.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.dgvComuni.BorderColor = System.Drawing.Color.Green
        Me.dgvComuni.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Flat
        igC_SelComune.AllowMoving = False
        igC_SelComune.CellStyle = Me.igC_Checked
        igC_SelComune.Key = "SEL"
        igC_SelComune.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        igC_SelComune.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        igC_SelComune.Text = "SEL"
        igC_SelComune.Width = 52
        igC_Comune.AllowMoving = False
        igC_Comune.Key = "Comune"
        igC_Comune.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        igC_Comune.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        igC_Comune.Text = "Comune"
        igC_Comune.Width = 221
        igC_Cap.AllowMoving = False
        igC_Cap.Key = "Cap"
        igC_Cap.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        igC_Cap.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        igC_Cap.Text = "C.a.p"
        igC_Cap.Width = 108
        igC_IdProvinciaComune.AllowMoving = False
        igC_IdProvinciaComune.Key = "IdProvincia"
        igC_IdProvinciaComune.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        igC_IdProvinciaComune.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        igC_IdProvinciaComune.Text = "IdProvincia"
        igC_IdProvinciaComune.Visible = False
        igC_IdComune.AllowMoving = False
        igC_IdComune.Key = "IDcomune"
        igC_IdComune.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        igC_IdComune.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        igC_IdComune.Text = "IDcomune"
        igC_IdComune.Visible = False
        Me.dgvComuni.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {igC_SelComune, igC_Comune, igC_Cap, igC_IdProvinciaComune, igC_IdComune})
        Me.dgvComuni.DefaultAutoGroupRow.Expanded = False
        Me.dgvComuni.DefaultAutoGroupRow.Height = 21
        Me.dgvComuni.DefaultCol.AllowMoving = False
        Me.dgvComuni.DefaultCol.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        Me.dgvComuni.DefaultRow.Height = 21
        Me.dgvComuni.DefaultRow.NormalCellHeight = 21
        Me.dgvComuni.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvComuni.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.dgvComuni.Header.Height = 24
        Me.dgvComuni.LayoutObject.Flags = CType((((((EvteRio.Windows.iGridLib.iGLayoutFlags.RowsOn Or EvteRio.Windows.iGridLib.iGLayoutFlags.ColumnsOn) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Sizing) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Moving) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Hiding) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Sorting), EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.dgvComuni.Location = New System.Drawing.Point(140, 96)
        Me.dgvComuni.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvComuni.Name = "dgvComuni"
        Me.dgvComuni.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.dgvComuni.RowHeader.Width = 30
        Me.dgvComuni.RowMode = True
        Me.dgvComuni.RowModeHasCurCell = True
        Me.dgvComuni.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.CurCellAndClick
        Me.dgvComuni.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.dgvComuni.ScrollGroupRows = True
        Me.dgvComuni.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvComuni.SelCellsForeColor = System.Drawing.Color.Navy
        Me.dgvComuni.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiRangeCell
        Me.dgvComuni.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvComuni.SelRowsForeColor = System.Drawing.Color.Navy
        Me.dgvComuni.SingleClickEdit = True
        Me.dgvComuni.Size = New System.Drawing.Size(375, 325)
        Me.dgvComuni.StaySorted = True
        Me.dgvComuni.TabIndex = 262
        Me.dgvComuni.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.dgvComuni.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.dgvComuni.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.dgvComuni.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, EvteRio.Windows.iGridLib.iGActions.ScrollToBegin, -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, EvteRio.Windows.iGridLib.iGActions.ScrollToEnd, -1, "Vai All'ultima Riga", True, Nothing)})
        Me.dgvComuni.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Always
        '
        'Panel_Right
        '
        Me.Panel_Right.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Right.Controls.Add(Me.SLE_SubAgente)
        Me.Panel_Right.Controls.Add(Me.Panel_GrigliaMaterie)
        Me.Panel_Right.Controls.Add(Me.URicerche)
        Me.Panel_Right.Controls.Add(Me.Panel_PulsantiGrigliaSCuole)
        Me.Panel_Right.Controls.Add(Me.IGridMaterie)
        Me.Panel_Right.Controls.Add(Me.Label_Tit_ElencoMaterie)
        Me.Panel_Right.Controls.Add(Me.UGrigliaScuola)
        Me.Panel_Right.Location = New System.Drawing.Point(526, 136)
        Me.Panel_Right.Name = "Panel_Right"
        Me.Panel_Right.Size = New System.Drawing.Size(905, 489)
        Me.Panel_Right.TabIndex = 270
        '
        'SLE_SubAgente
        '
        Me.SLE_SubAgente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SLE_SubAgente.Location = New System.Drawing.Point(4, 3)
        Me.SLE_SubAgente.Name = "SLE_SubAgente"
        Me.SLE_SubAgente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SLE_SubAgente.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions1.ImageUri.Uri = "outlook%20inspired/about"
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.SLE_SubAgente.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Clicca per Annullare il Filtro", "DEL", Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.SLE_SubAgente.Properties.NullText = "-- Selezionare Sub Agente --"
        Me.SLE_SubAgente.Properties.NullValuePrompt = "-- Selezionare Sub Agente --"
        Me.SLE_SubAgente.Properties.PopupView = Me.GridView2
        Me.SLE_SubAgente.Size = New System.Drawing.Size(897, 28)
        Me.SLE_SubAgente.TabIndex = 212
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'Panel_GrigliaMaterie
        '
        Me.Panel_GrigliaMaterie.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel_GrigliaMaterie.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_GrigliaMaterie.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.Panel_GrigliaMaterie.Controls.Add(Me.cmd_SelezionaMaterie)
        Me.Panel_GrigliaMaterie.Controls.Add(Me.cmd_SelezionaTuttiMaterie)
        Me.Panel_GrigliaMaterie.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_GrigliaMaterie.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_GrigliaMaterie.Location = New System.Drawing.Point(4, 452)
        Me.Panel_GrigliaMaterie.Name = "Panel_GrigliaMaterie"
        Me.Panel_GrigliaMaterie.Size = New System.Drawing.Size(354, 34)
        '
        '
        '
        Me.Panel_GrigliaMaterie.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_GrigliaMaterie.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_GrigliaMaterie.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_GrigliaMaterie.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Panel_GrigliaMaterie.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_GrigliaMaterie.Style.GradientAngle = 90
        Me.Panel_GrigliaMaterie.TabIndex = 271
        Me.Panel_GrigliaMaterie.TabStop = True
        '
        'cmd_SelezionaMaterie
        '
        Me.cmd_SelezionaMaterie.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_SelezionaMaterie.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_SelezionaMaterie.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd_SelezionaMaterie.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_SelezionaMaterie.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_SelezionaMaterie.HoverImage = CType(resources.GetObject("cmd_SelezionaMaterie.HoverImage"), System.Drawing.Image)
        Me.cmd_SelezionaMaterie.Image = CType(resources.GetObject("cmd_SelezionaMaterie.Image"), System.Drawing.Image)
        Me.cmd_SelezionaMaterie.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmd_SelezionaMaterie.ImageTextSpacing = 2
        Me.cmd_SelezionaMaterie.Location = New System.Drawing.Point(177, 3)
        Me.cmd_SelezionaMaterie.Name = "cmd_SelezionaMaterie"
        Me.cmd_SelezionaMaterie.Padding = New System.Windows.Forms.Padding(0, 0, 50, 0)
        Me.cmd_SelezionaMaterie.Size = New System.Drawing.Size(173, 28)
        Me.cmd_SelezionaMaterie.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmd_SelezionaMaterie.TabIndex = 259
        Me.cmd_SelezionaMaterie.TabStop = False
        Me.cmd_SelezionaMaterie.Text = "Deseleziona Tutti"
        Me.cmd_SelezionaMaterie.TextColor = System.Drawing.Color.Red
        '
        'cmd_SelezionaTuttiMaterie
        '
        Me.cmd_SelezionaTuttiMaterie.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_SelezionaTuttiMaterie.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_SelezionaTuttiMaterie.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd_SelezionaTuttiMaterie.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_SelezionaTuttiMaterie.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_SelezionaTuttiMaterie.HoverImage = CType(resources.GetObject("cmd_SelezionaTuttiMaterie.HoverImage"), System.Drawing.Image)
        Me.cmd_SelezionaTuttiMaterie.Image = CType(resources.GetObject("cmd_SelezionaTuttiMaterie.Image"), System.Drawing.Image)
        Me.cmd_SelezionaTuttiMaterie.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmd_SelezionaTuttiMaterie.ImageTextSpacing = 2
        Me.cmd_SelezionaTuttiMaterie.Location = New System.Drawing.Point(3, 3)
        Me.cmd_SelezionaTuttiMaterie.Name = "cmd_SelezionaTuttiMaterie"
        Me.cmd_SelezionaTuttiMaterie.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.cmd_SelezionaTuttiMaterie.Size = New System.Drawing.Size(173, 28)
        Me.cmd_SelezionaTuttiMaterie.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmd_SelezionaTuttiMaterie.TabIndex = 258
        Me.cmd_SelezionaTuttiMaterie.TabStop = False
        Me.cmd_SelezionaTuttiMaterie.Text = "Seleziona Tutti"
        Me.cmd_SelezionaTuttiMaterie.TextColor = System.Drawing.SystemColors.Highlight
        '
        'Panel_PulsantiGrigliaSCuole
        '
        Me.Panel_PulsantiGrigliaSCuole.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_PulsantiGrigliaSCuole.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_PulsantiGrigliaSCuole.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.Panel_PulsantiGrigliaSCuole.Controls.Add(Me.cmd_SelezionaScuole)
        Me.Panel_PulsantiGrigliaSCuole.Controls.Add(Me.cmd_SelezionaTuttiSCuole)
        Me.Panel_PulsantiGrigliaSCuole.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_PulsantiGrigliaSCuole.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_PulsantiGrigliaSCuole.Location = New System.Drawing.Point(360, 452)
        Me.Panel_PulsantiGrigliaSCuole.Name = "Panel_PulsantiGrigliaSCuole"
        Me.Panel_PulsantiGrigliaSCuole.Size = New System.Drawing.Size(531, 34)
        '
        '
        '
        Me.Panel_PulsantiGrigliaSCuole.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_PulsantiGrigliaSCuole.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_PulsantiGrigliaSCuole.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_PulsantiGrigliaSCuole.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Panel_PulsantiGrigliaSCuole.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_PulsantiGrigliaSCuole.Style.GradientAngle = 90
        Me.Panel_PulsantiGrigliaSCuole.TabIndex = 270
        Me.Panel_PulsantiGrigliaSCuole.TabStop = True
        '
        'cmd_SelezionaScuole
        '
        Me.cmd_SelezionaScuole.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_SelezionaScuole.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_SelezionaScuole.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd_SelezionaScuole.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_SelezionaScuole.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_SelezionaScuole.HoverImage = CType(resources.GetObject("cmd_SelezionaScuole.HoverImage"), System.Drawing.Image)
        Me.cmd_SelezionaScuole.Image = CType(resources.GetObject("cmd_SelezionaScuole.Image"), System.Drawing.Image)
        Me.cmd_SelezionaScuole.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmd_SelezionaScuole.ImageTextSpacing = 2
        Me.cmd_SelezionaScuole.Location = New System.Drawing.Point(355, 3)
        Me.cmd_SelezionaScuole.Name = "cmd_SelezionaScuole"
        Me.cmd_SelezionaScuole.Padding = New System.Windows.Forms.Padding(0, 0, 50, 0)
        Me.cmd_SelezionaScuole.Size = New System.Drawing.Size(173, 28)
        Me.cmd_SelezionaScuole.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmd_SelezionaScuole.TabIndex = 259
        Me.cmd_SelezionaScuole.TabStop = False
        Me.cmd_SelezionaScuole.Text = "Deseleziona Tutti"
        Me.cmd_SelezionaScuole.TextColor = System.Drawing.Color.Red
        '
        'cmd_SelezionaTuttiSCuole
        '
        Me.cmd_SelezionaTuttiSCuole.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_SelezionaTuttiSCuole.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_SelezionaTuttiSCuole.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd_SelezionaTuttiSCuole.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_SelezionaTuttiSCuole.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_SelezionaTuttiSCuole.HoverImage = CType(resources.GetObject("cmd_SelezionaTuttiSCuole.HoverImage"), System.Drawing.Image)
        Me.cmd_SelezionaTuttiSCuole.Image = CType(resources.GetObject("cmd_SelezionaTuttiSCuole.Image"), System.Drawing.Image)
        Me.cmd_SelezionaTuttiSCuole.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmd_SelezionaTuttiSCuole.ImageTextSpacing = 2
        Me.cmd_SelezionaTuttiSCuole.Location = New System.Drawing.Point(176, 3)
        Me.cmd_SelezionaTuttiSCuole.Name = "cmd_SelezionaTuttiSCuole"
        Me.cmd_SelezionaTuttiSCuole.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.cmd_SelezionaTuttiSCuole.Size = New System.Drawing.Size(173, 28)
        Me.cmd_SelezionaTuttiSCuole.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmd_SelezionaTuttiSCuole.TabIndex = 258
        Me.cmd_SelezionaTuttiSCuole.TabStop = False
        Me.cmd_SelezionaTuttiSCuole.Text = "Seleziona Tutti"
        Me.cmd_SelezionaTuttiSCuole.TextColor = System.Drawing.SystemColors.Highlight
        '
        'Label_Tit_ElencoMaterie
        '
        Me.Label_Tit_ElencoMaterie.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_Tit_ElencoMaterie.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_Tit_ElencoMaterie.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.Label_Tit_ElencoMaterie.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_Tit_ElencoMaterie.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_Tit_ElencoMaterie.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Tit_ElencoMaterie.ForeColor = System.Drawing.Color.Navy
        Me.Label_Tit_ElencoMaterie.Image = CType(resources.GetObject("Label_Tit_ElencoMaterie.Image"), System.Drawing.Image)
        Me.Label_Tit_ElencoMaterie.Location = New System.Drawing.Point(4, 42)
        Me.Label_Tit_ElencoMaterie.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_Tit_ElencoMaterie.Name = "Label_Tit_ElencoMaterie"
        Me.Label_Tit_ElencoMaterie.PaddingRight = 2
        Me.Label_Tit_ElencoMaterie.Size = New System.Drawing.Size(350, 33)
        Me.Label_Tit_ElencoMaterie.TabIndex = 268
        Me.Label_Tit_ElencoMaterie.Text = "Elenco Materie"
        Me.Label_Tit_ElencoMaterie.TextAlignment = System.Drawing.StringAlignment.Center
        Me.Label_Tit_ElencoMaterie.Visible = False
        '
        'UGrigliaScuola
        '
        Me.UGrigliaScuola.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UGrigliaScuola.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UGrigliaScuola.GetObjList = Nothing
        Me.UGrigliaScuola.GetStatoRigaInModifica = False
        Me.UGrigliaScuola.Location = New System.Drawing.Point(4, 37)
        Me.UGrigliaScuola.Name = "UGrigliaScuola"
        Me.UGrigliaScuola.SetGrigliaEditabile = False
        Me.UGrigliaScuola.SetisInizializzataGriglia = False
        Me.UGrigliaScuola.SetRigheCancellate = 0
        Me.UGrigliaScuola.SetRigheModificate = 0
        Me.UGrigliaScuola.SetStringaFiltriAttiviGrid = ""
        Me.UGrigliaScuola.SetTipoSelezione = False
        Me.UGrigliaScuola.SetVisibilitaNavigator = False
        Me.UGrigliaScuola.Size = New System.Drawing.Size(896, 408)
        Me.UGrigliaScuola.TabIndex = 272
        '
        'WaitManager
        '
        Me.WaitManager.ClosingDelay = 500
        '
        'igC_Checked
        '
        Me.igC_Checked.ForeColor = System.Drawing.Color.Black
        Me.igC_Checked.ImageAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.igC_Checked.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[True]
        Me.igC_Checked.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.igC_Checked.Type = EvteRio.Windows.iGridLib.iGCellType.CheckBox
        Me.igC_Checked.TypeFlags = CType(0, EvteRio.Windows.iGridLib.iGCellTypeFlags)
        Me.igC_Checked.ValueType = GetType(Boolean)
        '
        'Frm_S_tampeStatistiche_MAMM
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1433, 628)
        Me.Controls.Add(Me.Panel_Right)
        Me.Controls.Add(Me.panel_Atridati)
        Me.Controls.Add(Me.Panel_TOP)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(663, 500)
        Me.Name = "Frm_S_tampeStatistiche_MAMM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TRIENNI Scuole Medie "
        CType(Me.IGridMaterie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_TipoStampa.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        Me.Panel_TOP.ResumeLayout(False)
        Me.panel_Atridati.ResumeLayout(False)
        CType(Me.IGridProvince, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvComuni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Right.ResumeLayout(False)
        CType(Me.SLE_SubAgente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_GrigliaMaterie.ResumeLayout(False)
        Me.Panel_PulsantiGrigliaSCuole.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents URicerche As ucRicerche
    Private WithEvents IGridMaterie As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents IGridMaterieCol3ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Private WithEvents IGridProvince As EvteRio.Windows.iGridLib.iGrid
    Private WithEvents dgvComuni As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents Panel_Right As System.Windows.Forms.Panel
    Private WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
    Private WithEvents CmStampElenco As DevComponents.DotNetBar.ButtonX
    Private WithEvents ck_StampaMAMM As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Panel_TipoStampa As DevComponents.DotNetBar.PanelEx
    Private WithEvents Ck_StampaRiepilogo As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Private WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Private WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Private WithEvents Panel_TOP As DevComponents.DotNetBar.PanelEx
    Private WithEvents panel_Atridati As DevComponents.DotNetBar.ExpandablePanel
    Private WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Private WithEvents TextRicercaProvince As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents cmd_DeselezionaTuttiPROV As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmd_DeselezionaTutti As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmd_SelezionaTutti_PROV As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmd_SelezionaTutti As DevComponents.DotNetBar.ButtonX
    Private WithEvents Label_ElencoComuni As DevComponents.DotNetBar.LabelX
    Private WithEvents Cmd_InvertiSelezione As DevComponents.DotNetBar.ButtonX
    Private WithEvents TxtRicercaPerComune As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Label_Tit_ElencoMaterie As DevComponents.DotNetBar.LabelX
    Private WithEvents Panel_PulsantiGrigliaSCuole As DevComponents.DotNetBar.PanelEx
    Private WithEvents cmd_SelezionaScuole As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmd_SelezionaTuttiSCuole As DevComponents.DotNetBar.ButtonX
    Private WithEvents Panel_GrigliaMaterie As DevComponents.DotNetBar.PanelEx
    Private WithEvents cmd_SelezionaMaterie As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmd_SelezionaTuttiMaterie As DevComponents.DotNetBar.ButtonX
    Private WithEvents ck_StampaMAMS As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents WaitManager As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents SLE_SubAgente As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents UGrigliaScuola As CALRIRIA.GRIGLIA.uc.ucGriglia
    Private WithEvents igC_Checked As EvteRio.Windows.iGridLib.iGCellStyleDesign
End Class
