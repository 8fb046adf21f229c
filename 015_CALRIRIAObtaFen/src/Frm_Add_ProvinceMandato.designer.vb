<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Add_ProvinceMandato
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Add_ProvinceMandato))
        Dim Column2 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern2 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern3 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern4 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern5 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern6 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern7 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern8 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.IGCellCHECK = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.Label_Info = New DevComponents.DotNetBar.LabelX()
        Me.Label_RicercaProvincia = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.CK_EE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_MM = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_K1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dgvEditori = New EvteRio.Windows.iGridLib.iGrid()
        Me.CmdAggiungi = New DevComponents.DotNetBar.ButtonX()
        Me.TxtCodProv = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmdDelRiga = New DevComponents.DotNetBar.ButtonX()
        Me.Cmdsalva = New DevComponents.DotNetBar.ButtonX()
        Me.SLE_Editore = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SLE_Province = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SLE_REGIONE = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.WaitManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm), True, True)
        CType(Me.dgvEditori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SLE_Editore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SLE_Province.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SLE_REGIONE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IGCellCHECK
        '
        Me.IGCellCHECK.ImageAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.IGCellCHECK.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[True]
        Me.IGCellCHECK.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.IGCellCHECK.Type = EvteRio.Windows.iGridLib.iGCellType.Check
        Me.IGCellCHECK.ValueType = GetType(Boolean)
        '
        'cmdEsci
        '
        Me.cmdEsci.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdEsci.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdEsci.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsci.HoverImage = CType(resources.GetObject("cmdEsci.HoverImage"),System.Drawing.Image)
        Me.cmdEsci.Image = CType(resources.GetObject("cmdEsci.Image"),System.Drawing.Image)
        Me.cmdEsci.Location = New System.Drawing.Point(854, 0)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(129, 29)
        Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdEsci.TabIndex = 251
        Me.cmdEsci.TabStop = false
        Me.cmdEsci.Text = "ESCI"
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
        '
        'Label_Info
        '
        Me.Label_Info.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label_Info.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_Info.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_Info.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.Label_Info.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_Info.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_Info.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Info.ForeColor = System.Drawing.Color.Navy
        Me.Label_Info.Image = CType(resources.GetObject("Label_Info.Image"),System.Drawing.Image)
        Me.Label_Info.Location = New System.Drawing.Point(0, 0)
        Me.Label_Info.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_Info.Name = "Label_Info"
        Me.Label_Info.PaddingRight = 2
        Me.Label_Info.Size = New System.Drawing.Size(850, 28)
        Me.Label_Info.TabIndex = 252
        Me.Label_Info.Text = "SELEZIONARE LE PROVINCE PER CUI SI HA MANDATO  (doppio click sulla barra per mass" & _ 
            "imizzare)"
        '
        'Label_RicercaProvincia
        '
        Me.Label_RicercaProvincia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label_RicercaProvincia.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_RicercaProvincia.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_RicercaProvincia.BackgroundStyle.BorderBottomColor = System.Drawing.Color.DarkGreen
        Me.Label_RicercaProvincia.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_RicercaProvincia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_RicercaProvincia.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Label_RicercaProvincia.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_RicercaProvincia.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label_RicercaProvincia.Image = CType(resources.GetObject("Label_RicercaProvincia.Image"),System.Drawing.Image)
        Me.Label_RicercaProvincia.Location = New System.Drawing.Point(-2, 36)
        Me.Label_RicercaProvincia.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_RicercaProvincia.Name = "Label_RicercaProvincia"
        Me.Label_RicercaProvincia.PaddingRight = 2
        Me.Label_RicercaProvincia.Size = New System.Drawing.Size(280, 22)
        Me.Label_RicercaProvincia.TabIndex = 253
        Me.Label_RicercaProvincia.Text = "EDITORE"
        Me.Label_RicercaProvincia.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX1
        '
        Me.LabelX1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX1.BackgroundStyle.BorderBottomColor = System.Drawing.Color.DarkGreen
        Me.LabelX1.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX1.Image = CType(resources.GetObject("LabelX1.Image"),System.Drawing.Image)
        Me.LabelX1.Location = New System.Drawing.Point(519, 36)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.PaddingRight = 2
        Me.LabelX1.Size = New System.Drawing.Size(199, 22)
        Me.LabelX1.TabIndex = 256
        Me.LabelX1.Text = "REGIONE"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX2
        '
        Me.LabelX2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX2.BackgroundStyle.BorderBottomColor = System.Drawing.Color.DarkGreen
        Me.LabelX2.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.LabelX2.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX2.Image = CType(resources.GetObject("LabelX2.Image"),System.Drawing.Image)
        Me.LabelX2.Location = New System.Drawing.Point(286, 36)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.PaddingRight = 2
        Me.LabelX2.Size = New System.Drawing.Size(225, 22)
        Me.LabelX2.TabIndex = 259
        Me.LabelX2.Text = "PROVINCIA"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX3
        '
        Me.LabelX3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX3.BackgroundStyle.BorderBottomColor = System.Drawing.Color.DarkGreen
        Me.LabelX3.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.LabelX3.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX3.Image = CType(resources.GetObject("LabelX3.Image"),System.Drawing.Image)
        Me.LabelX3.Location = New System.Drawing.Point(726, 37)
        Me.LabelX3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.PaddingRight = 2
        Me.LabelX3.Size = New System.Drawing.Size(51, 22)
        Me.LabelX3.TabIndex = 260
        Me.LabelX3.Text = "EE"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX4
        '
        Me.LabelX4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX4.BackgroundStyle.BorderBottomColor = System.Drawing.Color.DarkGreen
        Me.LabelX4.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.LabelX4.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX4.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX4.Image = CType(resources.GetObject("LabelX4.Image"),System.Drawing.Image)
        Me.LabelX4.Location = New System.Drawing.Point(785, 37)
        Me.LabelX4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.PaddingRight = 2
        Me.LabelX4.Size = New System.Drawing.Size(51, 22)
        Me.LabelX4.TabIndex = 261
        Me.LabelX4.Text = "MM"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX5
        '
        Me.LabelX5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX5.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX5.BackgroundStyle.BorderBottomColor = System.Drawing.Color.DarkGreen
        Me.LabelX5.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.LabelX5.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX5.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX5.Image = CType(resources.GetObject("LabelX5.Image"),System.Drawing.Image)
        Me.LabelX5.Location = New System.Drawing.Point(840, 37)
        Me.LabelX5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.PaddingRight = 2
        Me.LabelX5.Size = New System.Drawing.Size(51, 22)
        Me.LabelX5.TabIndex = 262
        Me.LabelX5.Text = "K1"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'CK_EE
        '
        Me.CK_EE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.CK_EE.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.CK_EE.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Red
        Me.CK_EE.BackgroundStyle.BorderBottomWidth = 1
        Me.CK_EE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_EE.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_EE.Location = New System.Drawing.Point(726, 66)
        Me.CK_EE.Name = "CK_EE"
        Me.CK_EE.Size = New System.Drawing.Size(51, 23)
        Me.CK_EE.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.CK_EE.TabIndex = 4
        Me.CK_EE.Text = "NO"
        Me.CK_EE.TextColor = System.Drawing.Color.Red
        '
        'CK_MM
        '
        Me.CK_MM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.CK_MM.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.CK_MM.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Red
        Me.CK_MM.BackgroundStyle.BorderBottomWidth = 1
        Me.CK_MM.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_MM.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_MM.Location = New System.Drawing.Point(785, 66)
        Me.CK_MM.Name = "CK_MM"
        Me.CK_MM.Size = New System.Drawing.Size(51, 23)
        Me.CK_MM.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.CK_MM.TabIndex = 5
        Me.CK_MM.Text = "NO"
        Me.CK_MM.TextColor = System.Drawing.Color.Red
        '
        'CK_K1
        '
        Me.CK_K1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.CK_K1.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.CK_K1.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Red
        Me.CK_K1.BackgroundStyle.BorderBottomWidth = 1
        Me.CK_K1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_K1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_K1.Location = New System.Drawing.Point(840, 66)
        Me.CK_K1.Name = "CK_K1"
        Me.CK_K1.Size = New System.Drawing.Size(51, 23)
        Me.CK_K1.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.CK_K1.TabIndex = 6
        Me.CK_K1.Text = "NO"
        Me.CK_K1.TextColor = System.Drawing.Color.Red
        '
        'dgvEditori
        '
        Me.dgvEditori.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dgvEditori.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.dgvEditori.BackColorEvenRows = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.dgvEditori.BackColorOddRows = System.Drawing.Color.White
        Me.dgvEditori.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.dgvEditori.BorderColor = System.Drawing.Color.Green
        Me.dgvEditori.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Solid3D
        iGColPattern2.Key = "CodEd"
        iGColPattern2.Visible = false
        iGColPattern3.Key = "idAgenzia"
        iGColPattern3.Visible = false
        iGColPattern4.Key = "idProvincia"
        iGColPattern4.Visible = false
        iGColPattern5.Key = "Editore"
        iGColPattern5.Text = "Editore"
        iGColPattern5.Width = 455
        iGColPattern6.Key = "NomeProvincia"
        iGColPattern6.Text = "Provincia"
        iGColPattern6.Width = 210
        iGColPattern7.CellStyle = Me.IGCellCHECK
        iGColPattern7.Key = "SCUOLEEE"
        iGColPattern7.Text = "EE"
        iGColPattern8.CellStyle = Me.IGCellCHECK
        iGColPattern8.Key = "SCUOLEMM"
        iGColPattern8.Text = "MM"
        Column2.CellStyle = Me.IGCellCHECK
        Column2.Key = "SCUOLESU"
        Column2.Text = "K1"
        Me.dgvEditori.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {iGColPattern2, iGColPattern3, iGColPattern4, iGColPattern5, iGColPattern6, iGColPattern7, iGColPattern8, Column2})
        Me.dgvEditori.DefaultAutoGroupRow.Expanded = false
        Me.dgvEditori.DefaultAutoGroupRow.Height = 21
        Me.dgvEditori.DefaultRow.Height = 21
        Me.dgvEditori.DefaultRow.NormalCellHeight = 21
        Me.dgvEditori.DefaultRow.Sortable = false
        Me.dgvEditori.Font = New System.Drawing.Font("Verdana", 7.8!)
        Me.dgvEditori.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.dgvEditori.Header.Height = 24
        Me.dgvEditori.LayoutObject.Flags = CType(119, EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.dgvEditori.Location = New System.Drawing.Point(0, 97)
        Me.dgvEditori.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvEditori.Name = "dgvEditori"
        Me.dgvEditori.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.dgvEditori.RowHeader.Visible = true
        Me.dgvEditori.RowHeader.Width = 30
        Me.dgvEditori.RowMode = true
        Me.dgvEditori.RowModeHasCurCell = true
        Me.dgvEditori.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.EntireRow
        Me.dgvEditori.ScrollGroupRows = true
        Me.dgvEditori.SearchAsType.Mode = EvteRio.Windows.iGridLib.iGSearchAsTypeMode.RepetitiveCharCycle
        Me.dgvEditori.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.dgvEditori.SelCellsForeColor = System.Drawing.Color.Navy
        Me.dgvEditori.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.dgvEditori.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.dgvEditori.SelRowsForeColor = System.Drawing.Color.Navy
        Me.dgvEditori.Size = New System.Drawing.Size(891, 381)
        Me.dgvEditori.TabIndex = 263
        Me.dgvEditori.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.dgvEditori.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.dgvEditori.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.dgvEditori.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.AboveScrollBox, EvteRio.Windows.iGridLib.iGActions.PageUp, -1, "Vai Alla Prima Riga", true, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.AboveScrollBox, EvteRio.Windows.iGridLib.iGActions.PageDown, -1, "Vai All'ultima Riga", true, Nothing)})
        Me.dgvEditori.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Never
        '
        'CmdAggiungi
        '
        Me.CmdAggiungi.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdAggiungi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.CmdAggiungi.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdAggiungi.Font = New System.Drawing.Font("Arial Rounded MT Bold", 7.8!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAggiungi.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CmdAggiungi.HoverImage = CType(resources.GetObject("CmdAggiungi.HoverImage"),System.Drawing.Image)
        Me.CmdAggiungi.Image = CType(resources.GetObject("CmdAggiungi.Image"),System.Drawing.Image)
        Me.CmdAggiungi.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.CmdAggiungi.ImageTextSpacing = 2
        Me.CmdAggiungi.Location = New System.Drawing.Point(898, 29)
        Me.CmdAggiungi.Name = "CmdAggiungi"
        Me.CmdAggiungi.Size = New System.Drawing.Size(85, 60)
        Me.CmdAggiungi.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmdAggiungi.TabIndex = 264
        Me.CmdAggiungi.Text = "AGGIUNGI"
        Me.CmdAggiungi.TextColor = System.Drawing.Color.Green
        '
        'TxtCodProv
        '
        Me.TxtCodProv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtCodProv.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtCodProv.Border.Class = "TextBoxBorder"
        Me.TxtCodProv.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.TxtCodProv.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.TxtCodProv.ButtonCustom2.Enabled = false
        Me.TxtCodProv.ButtonCustom2.Tooltip = ""
        Me.TxtCodProv.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodProv.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCodProv.FocusHighlightEnabled = true
        Me.TxtCodProv.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodProv.ForeColor = System.Drawing.Color.Black
        Me.TxtCodProv.HideSelection = false
        Me.TxtCodProv.Location = New System.Drawing.Point(927, 195)
        Me.TxtCodProv.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCodProv.MaxLength = 10
        Me.TxtCodProv.Name = "TxtCodProv"
        Me.TxtCodProv.ReadOnly = true
        Me.TxtCodProv.Size = New System.Drawing.Size(56, 26)
        Me.TxtCodProv.TabIndex = 266
        Me.TxtCodProv.Text = "-999"
        Me.TxtCodProv.Visible = false
        Me.TxtCodProv.WatermarkColor = System.Drawing.Color.Gray
        '
        'cmdDelRiga
        '
        Me.cmdDelRiga.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdDelRiga.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdDelRiga.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdDelRiga.Enabled = false
        Me.cmdDelRiga.Font = New System.Drawing.Font("Arial Rounded MT Bold", 7.8!, System.Drawing.FontStyle.Italic)
        Me.cmdDelRiga.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdDelRiga.HoverImage = CType(resources.GetObject("cmdDelRiga.HoverImage"),System.Drawing.Image)
        Me.cmdDelRiga.Image = CType(resources.GetObject("cmdDelRiga.Image"),System.Drawing.Image)
        Me.cmdDelRiga.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.cmdDelRiga.ImageTextSpacing = 2
        Me.cmdDelRiga.Location = New System.Drawing.Point(898, 97)
        Me.cmdDelRiga.Name = "cmdDelRiga"
        Me.cmdDelRiga.Size = New System.Drawing.Size(85, 60)
        Me.cmdDelRiga.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdDelRiga.TabIndex = 273
        Me.cmdDelRiga.Text = "CANCELLA RIGA"
        Me.cmdDelRiga.TextColor = System.Drawing.Color.Red
        '
        'Cmdsalva
        '
        Me.Cmdsalva.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Cmdsalva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Cmdsalva.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Cmdsalva.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmdsalva.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.Cmdsalva.HoverImage = CType(resources.GetObject("Cmdsalva.HoverImage"),System.Drawing.Image)
        Me.Cmdsalva.Image = CType(resources.GetObject("Cmdsalva.Image"),System.Drawing.Image)
        Me.Cmdsalva.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Cmdsalva.ImageTextSpacing = 2
        Me.Cmdsalva.Location = New System.Drawing.Point(898, 418)
        Me.Cmdsalva.Name = "Cmdsalva"
        Me.Cmdsalva.Size = New System.Drawing.Size(85, 60)
        Me.Cmdsalva.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Cmdsalva.TabIndex = 274
        Me.Cmdsalva.Text = "SALVA"
        Me.Cmdsalva.TextColor = System.Drawing.Color.Green
        '
        'SLE_Editore
        '
        Me.SLE_Editore.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.SLE_Editore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SLE_Editore.EditValue = "-- Selezionare Agenzia -- "
        Me.SLE_Editore.Location = New System.Drawing.Point(0, 63)
        Me.SLE_Editore.Name = "SLE_Editore"
        Me.SLE_Editore.Properties.AllowMouseWheel = false
        Me.SLE_Editore.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SLE_Editore.Properties.Appearance.Options.UseFont = true
        EditorButtonImageOptions1.ImageUri.Uri = "outlook%20inspired/about"
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.SLE_Editore.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Clicca per Annullare il Filtro", "DEL", Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.SLE_Editore.Properties.NullText = "-- Selezionare Editore -- "
        Me.SLE_Editore.Properties.NullValuePrompt = "-- Selezionare Editore -- "
        Me.SLE_Editore.Properties.PopupView = Me.GridView2
        Me.SLE_Editore.Size = New System.Drawing.Size(278, 28)
        Me.SLE_Editore.TabIndex = 280
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFullFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = false
        Me.GridView2.OptionsView.ShowGroupPanel = false
        '
        'SLE_Province
        '
        Me.SLE_Province.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.SLE_Province.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SLE_Province.EditValue = "-- Selezionare Agenzia -- "
        Me.SLE_Province.Location = New System.Drawing.Point(286, 63)
        Me.SLE_Province.Name = "SLE_Province"
        Me.SLE_Province.Properties.AllowMouseWheel = false
        Me.SLE_Province.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SLE_Province.Properties.Appearance.Options.UseFont = true
        EditorButtonImageOptions2.ImageUri.Uri = "outlook%20inspired/about"
        EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.SLE_Province.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Clicca per Annullare il Filtro", "DEL", Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.SLE_Province.Properties.NullText = "- INTERA REGIONE -"
        Me.SLE_Province.Properties.NullValuePrompt = "- INTERA REGIONE -"
        Me.SLE_Province.Properties.PopupView = Me.GridView1
        Me.SLE_Province.Size = New System.Drawing.Size(226, 28)
        Me.SLE_Province.TabIndex = 281
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFullFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = false
        Me.GridView1.OptionsView.ShowGroupPanel = false
        '
        'SLE_REGIONE
        '
        Me.SLE_REGIONE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.SLE_REGIONE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SLE_REGIONE.EditValue = "-- Selezionare Agenzia -- "
        Me.SLE_REGIONE.Location = New System.Drawing.Point(519, 62)
        Me.SLE_REGIONE.Name = "SLE_REGIONE"
        Me.SLE_REGIONE.Properties.AllowMouseWheel = false
        Me.SLE_REGIONE.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SLE_REGIONE.Properties.Appearance.Options.UseFont = true
        EditorButtonImageOptions3.ImageUri.Uri = "outlook%20inspired/about"
        EditorButtonImageOptions3.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.SLE_REGIONE.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "Clicca per Annullare il Filtro", "DEL", Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.SLE_REGIONE.Properties.NullText = "- INTERA REGIONE -"
        Me.SLE_REGIONE.Properties.NullValuePrompt = "- INTERA REGIONE -"
        Me.SLE_REGIONE.Properties.PopupView = Me.GridView3
        Me.SLE_REGIONE.Size = New System.Drawing.Size(199, 28)
        Me.SLE_REGIONE.TabIndex = 282
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFullFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = false
        Me.GridView3.OptionsView.ShowGroupPanel = false
        '
        'WaitManager
        '
        Me.WaitManager.ClosingDelay = 500
        '
        'Frm_Add_ProvinceMandato
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 16!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(983, 480)
        Me.ControlBox = false
        Me.Controls.Add(Me.SLE_REGIONE)
        Me.Controls.Add(Me.SLE_Province)
        Me.Controls.Add(Me.SLE_Editore)
        Me.Controls.Add(Me.Cmdsalva)
        Me.Controls.Add(Me.cmdDelRiga)
        Me.Controls.Add(Me.CmdAggiungi)
        Me.Controls.Add(Me.dgvEditori)
        Me.Controls.Add(Me.CK_K1)
        Me.Controls.Add(Me.CK_MM)
        Me.Controls.Add(Me.CK_EE)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.Label_RicercaProvincia)
        Me.Controls.Add(Me.Label_Info)
        Me.Controls.Add(Me.cmdEsci)
        Me.Controls.Add(Me.TxtCodProv)
        Me.DoubleBuffered = true
        Me.EnableGlass = false
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Name = "Frm_Add_ProvinceMandato"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AGGIUNGERE PROVINCE PER CUI SI HA MANDATO"
        CType(Me.dgvEditori, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SLE_Editore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SLE_Province.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SLE_REGIONE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label_Info As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label_RicercaProvincia As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CK_EE As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CK_MM As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CK_K1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents dgvEditori As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents CmdAggiungi As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TxtCodProv As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cmdDelRiga As DevComponents.DotNetBar.ButtonX
    Friend WithEvents IGCellCHECK As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Friend WithEvents Cmdsalva As DevComponents.DotNetBar.ButtonX
    Friend WithEvents SLE_Editore As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SLE_Province As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SLE_REGIONE As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents WaitManager As DevExpress.XtraSplashScreen.SplashScreenManager
End Class
