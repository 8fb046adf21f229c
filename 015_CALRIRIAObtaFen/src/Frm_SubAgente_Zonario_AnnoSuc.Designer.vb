<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SubAgente_Zonario_AnnoSuc
    Inherits DevComponents.DotNetBar.OfficeForm 'Form e modificato per essere conforme ad Office2007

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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SubAgente_Zonario_AnnoSuc))
        Me.Panel_TOP = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.tot_Classi1SU = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.tot_alunni1su = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.tot_alunni3su = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.tot_Classi3su = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmdElimina = New DevComponents.DotNetBar.ButtonX()
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.tot_Classi1mm = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.tot_alunni1mm = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.tot_Classi1EE = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.tot_alunni1EE = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.tot_alunni3EE = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.tot_Classi3EE = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.CmStampElenco_Agente = New DevComponents.DotNetBar.ButtonX()
        Me.Panel_selezineSUBAGENTE = New DevComponents.DotNetBar.PanelEx()
        Me.txtCodSubAgenzia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtSubAgenzia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.CmStampElenco_Tutti = New DevComponents.DotNetBar.ButtonX()
        Me.Label_Titolo = New DevComponents.DotNetBar.LabelX()
        Me.Panel_ZONE_ASSEGNATE = New DevComponents.DotNetBar.PanelEx()
        Me.cmdDeassocia = New DevComponents.DotNetBar.ButtonX()
        Me.IGrid_zonario = New EvteRio.Windows.iGridLib.iGrid()
        Me.ImageListGriglia = New System.Windows.Forms.ImageList(Me.components)
        Me.eX_Splitter = New DevComponents.DotNetBar.ExpandableSplitter()
        Me.Panel_Zone_daassociare = New DevComponents.DotNetBar.PanelEx()
        Me.cmdAssocia = New DevComponents.DotNetBar.ButtonX()
        Me.CK_EE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_MM = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_SUP = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.IGrid_DAassegnare = New EvteRio.Windows.iGridLib.iGrid()
        Me.iFilter_Daassegnare = New EvteRio.Windows.iGridLib.Filtering.iGAutoFilterManager()
        Me.iFilter_Zonario = New EvteRio.Windows.iGridLib.Filtering.iGAutoFilterManager()
        Me.LabelXWait = New DevComponents.DotNetBar.LabelX()
        Me.ProgressBar_Caricamento = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.URicerche = New CALRIRIA.ObtaFen.ucRicerche()
        Me.LBL_TITOLO = New DevComponents.DotNetBar.LabelX()
        Me.Panel_TOP.SuspendLayout()
        Me.Panel_selezineSUBAGENTE.SuspendLayout()
        Me.Panel_ZONE_ASSEGNATE.SuspendLayout()
        CType(Me.IGrid_zonario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Zone_daassociare.SuspendLayout()
        CType(Me.IGrid_DAassegnare, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_TOP
        '
        Me.Panel_TOP.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_TOP.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_TOP.Controls.Add(Me.LBL_TITOLO)
        Me.Panel_TOP.Controls.Add(Me.LabelX4)
        Me.Panel_TOP.Controls.Add(Me.tot_Classi1SU)
        Me.Panel_TOP.Controls.Add(Me.tot_alunni1su)
        Me.Panel_TOP.Controls.Add(Me.tot_alunni3su)
        Me.Panel_TOP.Controls.Add(Me.tot_Classi3su)
        Me.Panel_TOP.Controls.Add(Me.cmdElimina)
        Me.Panel_TOP.Controls.Add(Me.cmdEsci)
        Me.Panel_TOP.Controls.Add(Me.LabelX2)
        Me.Panel_TOP.Controls.Add(Me.tot_Classi1mm)
        Me.Panel_TOP.Controls.Add(Me.LabelX1)
        Me.Panel_TOP.Controls.Add(Me.tot_alunni1mm)
        Me.Panel_TOP.Controls.Add(Me.tot_Classi1EE)
        Me.Panel_TOP.Controls.Add(Me.tot_alunni1EE)
        Me.Panel_TOP.Controls.Add(Me.tot_alunni3EE)
        Me.Panel_TOP.Controls.Add(Me.tot_Classi3EE)
        Me.Panel_TOP.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_TOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_TOP.Location = New System.Drawing.Point(0, 0)
        Me.Panel_TOP.Name = "Panel_TOP"
        Me.Panel_TOP.Size = New System.Drawing.Size(1012, 89)
        Me.Panel_TOP.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_TOP.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_TOP.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_TOP.Style.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_TOP.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_TOP.Style.GradientAngle = 90
        Me.Panel_TOP.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_TOP.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_TOP.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_TOP.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.Panel_TOP.TabIndex = 109
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX4.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX4.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX4.ForeColor = System.Drawing.Color.Navy
        Me.LabelX4.Image = CType(resources.GetObject("LabelX4.Image"), System.Drawing.Image)
        Me.LabelX4.Location = New System.Drawing.Point(357, 33)
        Me.LabelX4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.PaddingRight = 2
        Me.LabelX4.Size = New System.Drawing.Size(230, 26)
        Me.LabelX4.TabIndex = 213
        Me.LabelX4.Text = "-- SU --"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'tot_Classi1SU
        '
        Me.tot_Classi1SU.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tot_Classi1SU.Border.Class = "TextBoxBorder"
        Me.tot_Classi1SU.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_Classi1SU.DisabledBackColor = System.Drawing.Color.White
        Me.tot_Classi1SU.FocusHighlightEnabled = True
        Me.tot_Classi1SU.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_Classi1SU.ForeColor = System.Drawing.Color.Black
        Me.tot_Classi1SU.HideSelection = False
        Me.tot_Classi1SU.Location = New System.Drawing.Point(413, 61)
        Me.tot_Classi1SU.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_Classi1SU.Name = "tot_Classi1SU"
        Me.tot_Classi1SU.ReadOnly = True
        Me.tot_Classi1SU.Size = New System.Drawing.Size(55, 26)
        Me.tot_Classi1SU.TabIndex = 217
        Me.tot_Classi1SU.TabStop = False
        Me.tot_Classi1SU.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_Classi1SU.WatermarkColor = System.Drawing.Color.Gray
        '
        'tot_alunni1su
        '
        Me.tot_alunni1su.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tot_alunni1su.Border.Class = "TextBoxBorder"
        Me.tot_alunni1su.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_alunni1su.DisabledBackColor = System.Drawing.Color.White
        Me.tot_alunni1su.FocusHighlightEnabled = True
        Me.tot_alunni1su.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_alunni1su.ForeColor = System.Drawing.Color.Black
        Me.tot_alunni1su.HideSelection = False
        Me.tot_alunni1su.Location = New System.Drawing.Point(357, 61)
        Me.tot_alunni1su.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_alunni1su.Name = "tot_alunni1su"
        Me.tot_alunni1su.ReadOnly = True
        Me.tot_alunni1su.Size = New System.Drawing.Size(55, 26)
        Me.tot_alunni1su.TabIndex = 216
        Me.tot_alunni1su.TabStop = False
        Me.tot_alunni1su.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_alunni1su.WatermarkColor = System.Drawing.Color.Gray
        '
        'tot_alunni3su
        '
        Me.tot_alunni3su.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tot_alunni3su.Border.Class = "TextBoxBorder"
        Me.tot_alunni3su.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_alunni3su.DisabledBackColor = System.Drawing.Color.White
        Me.tot_alunni3su.FocusHighlightEnabled = True
        Me.tot_alunni3su.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_alunni3su.ForeColor = System.Drawing.Color.Black
        Me.tot_alunni3su.HideSelection = False
        Me.tot_alunni3su.Location = New System.Drawing.Point(476, 61)
        Me.tot_alunni3su.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_alunni3su.Name = "tot_alunni3su"
        Me.tot_alunni3su.ReadOnly = True
        Me.tot_alunni3su.Size = New System.Drawing.Size(55, 26)
        Me.tot_alunni3su.TabIndex = 214
        Me.tot_alunni3su.TabStop = False
        Me.tot_alunni3su.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_alunni3su.WatermarkColor = System.Drawing.Color.Gray
        '
        'tot_Classi3su
        '
        Me.tot_Classi3su.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tot_Classi3su.Border.Class = "TextBoxBorder"
        Me.tot_Classi3su.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_Classi3su.DisabledBackColor = System.Drawing.Color.White
        Me.tot_Classi3su.FocusHighlightEnabled = True
        Me.tot_Classi3su.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_Classi3su.ForeColor = System.Drawing.Color.Black
        Me.tot_Classi3su.HideSelection = False
        Me.tot_Classi3su.Location = New System.Drawing.Point(532, 61)
        Me.tot_Classi3su.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_Classi3su.Name = "tot_Classi3su"
        Me.tot_Classi3su.ReadOnly = True
        Me.tot_Classi3su.Size = New System.Drawing.Size(55, 26)
        Me.tot_Classi3su.TabIndex = 215
        Me.tot_Classi3su.TabStop = False
        Me.tot_Classi3su.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_Classi3su.WatermarkColor = System.Drawing.Color.Gray
        '
        'cmdElimina
        '
        Me.cmdElimina.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdElimina.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdElimina.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdElimina.Enabled = False
        Me.cmdElimina.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdElimina.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Glow
        Me.cmdElimina.HoverImage = CType(resources.GetObject("cmdElimina.HoverImage"), System.Drawing.Image)
        Me.cmdElimina.Image = CType(resources.GetObject("cmdElimina.Image"), System.Drawing.Image)
        Me.cmdElimina.ImageTextSpacing = 5
        Me.cmdElimina.Location = New System.Drawing.Point(670, 32)
        Me.cmdElimina.Name = "cmdElimina"
        Me.cmdElimina.Size = New System.Drawing.Size(169, 54)
        Me.cmdElimina.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdElimina.TabIndex = 111
        Me.cmdElimina.TabStop = False
        Me.cmdElimina.Text = "Elimina Agente"
        Me.cmdElimina.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdElimina.TextColor = System.Drawing.Color.Red
        '
        'cmdEsci
        '
        Me.cmdEsci.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEsci.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdEsci.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsci.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Glow
        Me.cmdEsci.HoverImage = CType(resources.GetObject("cmdEsci.HoverImage"), System.Drawing.Image)
        Me.cmdEsci.Image = CType(resources.GetObject("cmdEsci.Image"), System.Drawing.Image)
        Me.cmdEsci.ImageTextSpacing = 10
        Me.cmdEsci.Location = New System.Drawing.Point(850, 32)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(152, 54)
        Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdEsci.TabIndex = 109
        Me.cmdEsci.Text = "ESCI"
        Me.cmdEsci.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
        '
        'LabelX2
        '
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
        Me.LabelX2.Location = New System.Drawing.Point(242, 33)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.PaddingRight = 2
        Me.LabelX2.Size = New System.Drawing.Size(111, 26)
        Me.LabelX2.TabIndex = 212
        Me.LabelX2.Text = "-- MM --"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'tot_Classi1mm
        '
        Me.tot_Classi1mm.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tot_Classi1mm.Border.Class = "TextBoxBorder"
        Me.tot_Classi1mm.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_Classi1mm.DisabledBackColor = System.Drawing.Color.White
        Me.tot_Classi1mm.FocusHighlightEnabled = True
        Me.tot_Classi1mm.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_Classi1mm.ForeColor = System.Drawing.Color.Black
        Me.tot_Classi1mm.HideSelection = False
        Me.tot_Classi1mm.Location = New System.Drawing.Point(298, 62)
        Me.tot_Classi1mm.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_Classi1mm.Name = "tot_Classi1mm"
        Me.tot_Classi1mm.ReadOnly = True
        Me.tot_Classi1mm.Size = New System.Drawing.Size(55, 26)
        Me.tot_Classi1mm.TabIndex = 209
        Me.tot_Classi1mm.TabStop = False
        Me.tot_Classi1mm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_Classi1mm.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX1.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX1.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.Navy
        Me.LabelX1.Image = CType(resources.GetObject("LabelX1.Image"), System.Drawing.Image)
        Me.LabelX1.Location = New System.Drawing.Point(4, 33)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.PaddingRight = 2
        Me.LabelX1.Size = New System.Drawing.Size(230, 26)
        Me.LabelX1.TabIndex = 202
        Me.LabelX1.Text = "-- EE --"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'tot_alunni1mm
        '
        Me.tot_alunni1mm.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tot_alunni1mm.Border.Class = "TextBoxBorder"
        Me.tot_alunni1mm.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_alunni1mm.DisabledBackColor = System.Drawing.Color.White
        Me.tot_alunni1mm.FocusHighlightEnabled = True
        Me.tot_alunni1mm.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_alunni1mm.ForeColor = System.Drawing.Color.Black
        Me.tot_alunni1mm.HideSelection = False
        Me.tot_alunni1mm.Location = New System.Drawing.Point(242, 62)
        Me.tot_alunni1mm.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_alunni1mm.Name = "tot_alunni1mm"
        Me.tot_alunni1mm.ReadOnly = True
        Me.tot_alunni1mm.Size = New System.Drawing.Size(55, 26)
        Me.tot_alunni1mm.TabIndex = 208
        Me.tot_alunni1mm.TabStop = False
        Me.tot_alunni1mm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_alunni1mm.WatermarkColor = System.Drawing.Color.Gray
        '
        'tot_Classi1EE
        '
        Me.tot_Classi1EE.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tot_Classi1EE.Border.Class = "TextBoxBorder"
        Me.tot_Classi1EE.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_Classi1EE.DisabledBackColor = System.Drawing.Color.White
        Me.tot_Classi1EE.FocusHighlightEnabled = True
        Me.tot_Classi1EE.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_Classi1EE.ForeColor = System.Drawing.Color.Black
        Me.tot_Classi1EE.HideSelection = False
        Me.tot_Classi1EE.Location = New System.Drawing.Point(60, 62)
        Me.tot_Classi1EE.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_Classi1EE.Name = "tot_Classi1EE"
        Me.tot_Classi1EE.ReadOnly = True
        Me.tot_Classi1EE.Size = New System.Drawing.Size(55, 26)
        Me.tot_Classi1EE.TabIndex = 211
        Me.tot_Classi1EE.TabStop = False
        Me.tot_Classi1EE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_Classi1EE.WatermarkColor = System.Drawing.Color.Gray
        '
        'tot_alunni1EE
        '
        Me.tot_alunni1EE.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tot_alunni1EE.Border.Class = "TextBoxBorder"
        Me.tot_alunni1EE.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_alunni1EE.DisabledBackColor = System.Drawing.Color.White
        Me.tot_alunni1EE.FocusHighlightEnabled = True
        Me.tot_alunni1EE.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_alunni1EE.ForeColor = System.Drawing.Color.Black
        Me.tot_alunni1EE.HideSelection = False
        Me.tot_alunni1EE.Location = New System.Drawing.Point(4, 62)
        Me.tot_alunni1EE.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_alunni1EE.Name = "tot_alunni1EE"
        Me.tot_alunni1EE.ReadOnly = True
        Me.tot_alunni1EE.Size = New System.Drawing.Size(55, 26)
        Me.tot_alunni1EE.TabIndex = 210
        Me.tot_alunni1EE.TabStop = False
        Me.tot_alunni1EE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_alunni1EE.WatermarkColor = System.Drawing.Color.Gray
        '
        'tot_alunni3EE
        '
        Me.tot_alunni3EE.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tot_alunni3EE.Border.Class = "TextBoxBorder"
        Me.tot_alunni3EE.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_alunni3EE.DisabledBackColor = System.Drawing.Color.White
        Me.tot_alunni3EE.FocusHighlightEnabled = True
        Me.tot_alunni3EE.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_alunni3EE.ForeColor = System.Drawing.Color.Black
        Me.tot_alunni3EE.HideSelection = False
        Me.tot_alunni3EE.Location = New System.Drawing.Point(123, 62)
        Me.tot_alunni3EE.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_alunni3EE.Name = "tot_alunni3EE"
        Me.tot_alunni3EE.ReadOnly = True
        Me.tot_alunni3EE.Size = New System.Drawing.Size(55, 26)
        Me.tot_alunni3EE.TabIndex = 206
        Me.tot_alunni3EE.TabStop = False
        Me.tot_alunni3EE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_alunni3EE.WatermarkColor = System.Drawing.Color.Gray
        '
        'tot_Classi3EE
        '
        Me.tot_Classi3EE.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.tot_Classi3EE.Border.Class = "TextBoxBorder"
        Me.tot_Classi3EE.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_Classi3EE.DisabledBackColor = System.Drawing.Color.White
        Me.tot_Classi3EE.FocusHighlightEnabled = True
        Me.tot_Classi3EE.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_Classi3EE.ForeColor = System.Drawing.Color.Black
        Me.tot_Classi3EE.HideSelection = False
        Me.tot_Classi3EE.Location = New System.Drawing.Point(179, 62)
        Me.tot_Classi3EE.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_Classi3EE.Name = "tot_Classi3EE"
        Me.tot_Classi3EE.ReadOnly = True
        Me.tot_Classi3EE.Size = New System.Drawing.Size(55, 26)
        Me.tot_Classi3EE.TabIndex = 207
        Me.tot_Classi3EE.TabStop = False
        Me.tot_Classi3EE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_Classi3EE.WatermarkColor = System.Drawing.Color.Gray
        '
        'CmStampElenco_Agente
        '
        Me.CmStampElenco_Agente.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmStampElenco_Agente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmStampElenco_Agente.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.CmStampElenco_Agente.Enabled = False
        Me.CmStampElenco_Agente.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmStampElenco_Agente.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Glow
        Me.CmStampElenco_Agente.HoverImage = CType(resources.GetObject("CmStampElenco_Agente.HoverImage"), System.Drawing.Image)
        Me.CmStampElenco_Agente.Image = CType(resources.GetObject("CmStampElenco_Agente.Image"), System.Drawing.Image)
        Me.CmStampElenco_Agente.ImageTextSpacing = 5
        Me.CmStampElenco_Agente.Location = New System.Drawing.Point(670, 4)
        Me.CmStampElenco_Agente.Name = "CmStampElenco_Agente"
        Me.CmStampElenco_Agente.Size = New System.Drawing.Size(169, 54)
        Me.CmStampElenco_Agente.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmStampElenco_Agente.TabIndex = 110
        Me.CmStampElenco_Agente.Text = "Stampa Zona " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Agente"
        Me.CmStampElenco_Agente.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.CmStampElenco_Agente.TextColor = System.Drawing.SystemColors.Highlight
        '
        'Panel_selezineSUBAGENTE
        '
        Me.Panel_selezineSUBAGENTE.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_selezineSUBAGENTE.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.txtCodSubAgenzia)
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.TxtSubAgenzia)
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.CmStampElenco_Tutti)
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.Label_Titolo)
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.CmStampElenco_Agente)
        Me.Panel_selezineSUBAGENTE.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_selezineSUBAGENTE.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_selezineSUBAGENTE.Location = New System.Drawing.Point(0, 89)
        Me.Panel_selezineSUBAGENTE.Name = "Panel_selezineSUBAGENTE"
        Me.Panel_selezineSUBAGENTE.Size = New System.Drawing.Size(1012, 67)
        Me.Panel_selezineSUBAGENTE.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_selezineSUBAGENTE.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_selezineSUBAGENTE.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_selezineSUBAGENTE.Style.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_selezineSUBAGENTE.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_selezineSUBAGENTE.Style.GradientAngle = 90
        Me.Panel_selezineSUBAGENTE.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_selezineSUBAGENTE.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_selezineSUBAGENTE.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_selezineSUBAGENTE.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.Panel_selezineSUBAGENTE.TabIndex = 110
        '
        'txtCodSubAgenzia
        '
        Me.txtCodSubAgenzia.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCodSubAgenzia.Border.Class = "TextBoxBorder"
        Me.txtCodSubAgenzia.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCodSubAgenzia.ButtonCustom2.Enabled = False
        Me.txtCodSubAgenzia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodSubAgenzia.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodSubAgenzia.FocusHighlightEnabled = True
        Me.txtCodSubAgenzia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodSubAgenzia.ForeColor = System.Drawing.Color.Black
        Me.txtCodSubAgenzia.HideSelection = False
        Me.txtCodSubAgenzia.Location = New System.Drawing.Point(4, 33)
        Me.txtCodSubAgenzia.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodSubAgenzia.MaxLength = 10
        Me.txtCodSubAgenzia.Name = "txtCodSubAgenzia"
        Me.txtCodSubAgenzia.ReadOnly = True
        Me.txtCodSubAgenzia.Size = New System.Drawing.Size(74, 26)
        Me.txtCodSubAgenzia.TabIndex = 204
        Me.txtCodSubAgenzia.TabStop = False
        Me.txtCodSubAgenzia.WatermarkColor = System.Drawing.Color.Gray
        '
        'TxtSubAgenzia
        '
        Me.TxtSubAgenzia.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtSubAgenzia.Border.Class = "TextBoxBorder"
        Me.TxtSubAgenzia.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtSubAgenzia.ButtonCustom.Image = CType(resources.GetObject("TxtSubAgenzia.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtSubAgenzia.ButtonCustom.Visible = True
        Me.TxtSubAgenzia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSubAgenzia.DisabledBackColor = System.Drawing.Color.White
        Me.TxtSubAgenzia.FocusHighlightEnabled = True
        Me.TxtSubAgenzia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSubAgenzia.ForeColor = System.Drawing.Color.Black
        Me.TxtSubAgenzia.HideSelection = False
        Me.TxtSubAgenzia.Location = New System.Drawing.Point(86, 33)
        Me.TxtSubAgenzia.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtSubAgenzia.MaxLength = 10
        Me.TxtSubAgenzia.Name = "TxtSubAgenzia"
        Me.TxtSubAgenzia.Size = New System.Drawing.Size(502, 26)
        Me.TxtSubAgenzia.TabIndex = 203
        Me.TxtSubAgenzia.WatermarkColor = System.Drawing.Color.Gray
        Me.TxtSubAgenzia.WatermarkText = "-- SELEZIONARE AGENTE --"
        '
        'CmStampElenco_Tutti
        '
        Me.CmStampElenco_Tutti.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmStampElenco_Tutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmStampElenco_Tutti.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.CmStampElenco_Tutti.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmStampElenco_Tutti.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Glow
        Me.CmStampElenco_Tutti.HoverImage = CType(resources.GetObject("CmStampElenco_Tutti.HoverImage"), System.Drawing.Image)
        Me.CmStampElenco_Tutti.Image = CType(resources.GetObject("CmStampElenco_Tutti.Image"), System.Drawing.Image)
        Me.CmStampElenco_Tutti.ImageTextSpacing = 5
        Me.CmStampElenco_Tutti.Location = New System.Drawing.Point(850, 4)
        Me.CmStampElenco_Tutti.Name = "CmStampElenco_Tutti"
        Me.CmStampElenco_Tutti.Size = New System.Drawing.Size(152, 54)
        Me.CmStampElenco_Tutti.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmStampElenco_Tutti.TabIndex = 202
        Me.CmStampElenco_Tutti.Text = "Stampa Zona (Tutti)"
        Me.CmStampElenco_Tutti.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.CmStampElenco_Tutti.TextColor = System.Drawing.SystemColors.Highlight
        '
        'Label_Titolo
        '
        Me.Label_Titolo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_Titolo.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_Titolo.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.Label_Titolo.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_Titolo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_Titolo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titolo.ForeColor = System.Drawing.Color.Navy
        Me.Label_Titolo.Image = CType(resources.GetObject("Label_Titolo.Image"), System.Drawing.Image)
        Me.Label_Titolo.Location = New System.Drawing.Point(4, 4)
        Me.Label_Titolo.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_Titolo.Name = "Label_Titolo"
        Me.Label_Titolo.PaddingRight = 2
        Me.Label_Titolo.Size = New System.Drawing.Size(583, 26)
        Me.Label_Titolo.TabIndex = 200
        Me.Label_Titolo.Text = "SELEZIONE AGENTE"
        '
        'Panel_ZONE_ASSEGNATE
        '
        Me.Panel_ZONE_ASSEGNATE.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_ZONE_ASSEGNATE.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_ZONE_ASSEGNATE.Controls.Add(Me.cmdDeassocia)
        Me.Panel_ZONE_ASSEGNATE.Controls.Add(Me.IGrid_zonario)
        Me.Panel_ZONE_ASSEGNATE.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_ZONE_ASSEGNATE.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel_ZONE_ASSEGNATE.Location = New System.Drawing.Point(0, 156)
        Me.Panel_ZONE_ASSEGNATE.Name = "Panel_ZONE_ASSEGNATE"
        Me.Panel_ZONE_ASSEGNATE.Size = New System.Drawing.Size(491, 405)
        Me.Panel_ZONE_ASSEGNATE.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_ZONE_ASSEGNATE.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_ZONE_ASSEGNATE.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_ZONE_ASSEGNATE.Style.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_ZONE_ASSEGNATE.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_ZONE_ASSEGNATE.Style.GradientAngle = 90
        Me.Panel_ZONE_ASSEGNATE.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_ZONE_ASSEGNATE.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_ZONE_ASSEGNATE.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_ZONE_ASSEGNATE.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.Panel_ZONE_ASSEGNATE.TabIndex = 111
        '
        'cmdDeassocia
        '
        Me.cmdDeassocia.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdDeassocia.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdDeassocia.Enabled = False
        Me.cmdDeassocia.Font = New System.Drawing.Font("Arial Rounded MT Bold", 7.8!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeassocia.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Glow
        Me.cmdDeassocia.HoverImage = CType(resources.GetObject("cmdDeassocia.HoverImage"), System.Drawing.Image)
        Me.cmdDeassocia.Image = CType(resources.GetObject("cmdDeassocia.Image"), System.Drawing.Image)
        Me.cmdDeassocia.ImageTextSpacing = 10
        Me.cmdDeassocia.Location = New System.Drawing.Point(3, 3)
        Me.cmdDeassocia.Name = "cmdDeassocia"
        Me.cmdDeassocia.Size = New System.Drawing.Size(206, 31)
        Me.cmdDeassocia.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdDeassocia.TabIndex = 116
        Me.cmdDeassocia.Text = "Rimuovi Scuole " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Selezionate"
        Me.cmdDeassocia.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdDeassocia.TextColor = System.Drawing.SystemColors.Highlight
        '
        'IGrid_zonario
        '
        Me.IGrid_zonario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.IGrid_zonario.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Standard3D
        Me.IGrid_zonario.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Sunken
        Me.IGrid_zonario.DefaultAutoGroupRow.Height = 24
        Me.IGrid_zonario.DefaultRow.Height = 24
        Me.IGrid_zonario.DefaultRow.NormalCellHeight = 24
        Me.IGrid_zonario.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGrid_zonario.Footer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IGrid_zonario.Footer.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGrid_zonario.Footer.ForeColor = System.Drawing.Color.Navy
        Me.IGrid_zonario.Footer.Height = 70
        Me.IGrid_zonario.Footer.SeparatingLine = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.Color.Silver, 2, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.IGrid_zonario.Footer.Visible = True
        Me.IGrid_zonario.GroupBox.Visible = True
        Me.IGrid_zonario.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Standard3D
        Me.IGrid_zonario.Header.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold)
        Me.IGrid_zonario.Header.Height = 22
        Me.IGrid_zonario.Location = New System.Drawing.Point(0, 35)
        Me.IGrid_zonario.Name = "IGrid_zonario"
        Me.IGrid_zonario.ReadOnly = True
        Me.IGrid_zonario.RowMode = True
        Me.IGrid_zonario.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.AllCells
        Me.IGrid_zonario.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Standard3D
        Me.IGrid_zonario.ScrollBarSettings.ImageList = Me.ImageListGriglia
        Me.IGrid_zonario.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.IGrid_zonario.Size = New System.Drawing.Size(488, 370)
        Me.IGrid_zonario.TabIndex = 1
        Me.IGrid_zonario.UIStrings.GroupBoxHintText = "Trascina la colonna da raggruppare"
        Me.IGrid_zonario.UIStrings.SearchWindowLabelNext = "Successivo"
        Me.IGrid_zonario.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.IGrid_zonario.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, EvteRio.Windows.iGridLib.iGActions.ScrollUpOneCell, 2, Nothing, True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, EvteRio.Windows.iGridLib.iGActions.ScrollDownOneCell, 3, Nothing, True, Nothing)})
        Me.IGrid_zonario.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Always
        '
        'ImageListGriglia
        '
        Me.ImageListGriglia.Images.AddRange(Global.CALRIRIA.ObtaFen.My.Resources.Resources.ImmaginiVuote(4))
        Me.ImageListGriglia.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListGriglia.Images.SetKeyName(0, "Circled Up 2-16.png")
        Me.ImageListGriglia.Images.SetKeyName(1, "Circled Down 2-16.png")
        Me.ImageListGriglia.Images.SetKeyName(2, "Expand-16.png")
        Me.ImageListGriglia.Images.SetKeyName(3, "Collapse-16.png")
        '
        'eX_Splitter
        '
        Me.eX_Splitter.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.eX_Splitter.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.eX_Splitter.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.eX_Splitter.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.eX_Splitter.ExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.eX_Splitter.ExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.eX_Splitter.ExpandLineColor = System.Drawing.Color.Black
        Me.eX_Splitter.ExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.eX_Splitter.ForeColor = System.Drawing.Color.Black
        Me.eX_Splitter.GripDarkColor = System.Drawing.Color.Black
        Me.eX_Splitter.GripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.eX_Splitter.GripLightColor = System.Drawing.Color.White
        Me.eX_Splitter.GripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.eX_Splitter.HotBackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.eX_Splitter.HotBackColor2 = System.Drawing.Color.Empty
        Me.eX_Splitter.HotBackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2
        Me.eX_Splitter.HotBackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemCheckedBackground
        Me.eX_Splitter.HotExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.eX_Splitter.HotExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.eX_Splitter.HotExpandLineColor = System.Drawing.Color.Black
        Me.eX_Splitter.HotExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.eX_Splitter.HotGripDarkColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.eX_Splitter.HotGripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.eX_Splitter.HotGripLightColor = System.Drawing.Color.White
        Me.eX_Splitter.HotGripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.eX_Splitter.Location = New System.Drawing.Point(491, 156)
        Me.eX_Splitter.Name = "eX_Splitter"
        Me.eX_Splitter.Size = New System.Drawing.Size(5, 405)
        Me.eX_Splitter.Style = DevComponents.DotNetBar.eSplitterStyle.Mozilla
        Me.eX_Splitter.TabIndex = 112
        Me.eX_Splitter.TabStop = False
        '
        'Panel_Zone_daassociare
        '
        Me.Panel_Zone_daassociare.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_Zone_daassociare.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_Zone_daassociare.Controls.Add(Me.cmdAssocia)
        Me.Panel_Zone_daassociare.Controls.Add(Me.CK_EE)
        Me.Panel_Zone_daassociare.Controls.Add(Me.CK_MM)
        Me.Panel_Zone_daassociare.Controls.Add(Me.CK_SUP)
        Me.Panel_Zone_daassociare.Controls.Add(Me.IGrid_DAassegnare)
        Me.Panel_Zone_daassociare.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_Zone_daassociare.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Zone_daassociare.Location = New System.Drawing.Point(496, 156)
        Me.Panel_Zone_daassociare.Name = "Panel_Zone_daassociare"
        Me.Panel_Zone_daassociare.Size = New System.Drawing.Size(516, 405)
        Me.Panel_Zone_daassociare.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_Zone_daassociare.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_Zone_daassociare.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_Zone_daassociare.Style.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_Zone_daassociare.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_Zone_daassociare.Style.GradientAngle = 90
        Me.Panel_Zone_daassociare.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_Zone_daassociare.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_Zone_daassociare.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_Zone_daassociare.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.Panel_Zone_daassociare.TabIndex = 113
        '
        'cmdAssocia
        '
        Me.cmdAssocia.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdAssocia.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdAssocia.Enabled = False
        Me.cmdAssocia.Font = New System.Drawing.Font("Arial Rounded MT Bold", 7.8!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAssocia.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Glow
        Me.cmdAssocia.HoverImage = CType(resources.GetObject("cmdAssocia.HoverImage"), System.Drawing.Image)
        Me.cmdAssocia.Image = CType(resources.GetObject("cmdAssocia.Image"), System.Drawing.Image)
        Me.cmdAssocia.ImageTextSpacing = 10
        Me.cmdAssocia.Location = New System.Drawing.Point(5, 3)
        Me.cmdAssocia.Name = "cmdAssocia"
        Me.cmdAssocia.Size = New System.Drawing.Size(206, 31)
        Me.cmdAssocia.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdAssocia.TabIndex = 115
        Me.cmdAssocia.Text = "Aggiungi Scuole Selezionate"
        Me.cmdAssocia.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdAssocia.TextColor = System.Drawing.SystemColors.Highlight
        '
        'CK_EE
        '
        Me.CK_EE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.CK_EE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_EE.Checked = True
        Me.CK_EE.CheckSignSize = New System.Drawing.Size(18, 18)
        Me.CK_EE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_EE.CheckValue = "Y"
        Me.CK_EE.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_EE.Location = New System.Drawing.Point(217, 6)
        Me.CK_EE.Name = "CK_EE"
        Me.CK_EE.Size = New System.Drawing.Size(112, 23)
        Me.CK_EE.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CK_EE.TabIndex = 114
        Me.CK_EE.Tag = "EE"
        Me.CK_EE.Text = "Elementari"
        Me.CK_EE.TextColor = System.Drawing.Color.DarkGreen
        '
        'CK_MM
        '
        Me.CK_MM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.CK_MM.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_MM.Checked = True
        Me.CK_MM.CheckSignSize = New System.Drawing.Size(18, 18)
        Me.CK_MM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_MM.CheckValue = "Y"
        Me.CK_MM.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_MM.Location = New System.Drawing.Point(334, 6)
        Me.CK_MM.Name = "CK_MM"
        Me.CK_MM.Size = New System.Drawing.Size(74, 23)
        Me.CK_MM.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CK_MM.TabIndex = 113
        Me.CK_MM.Tag = "MM"
        Me.CK_MM.Text = "Medie"
        Me.CK_MM.TextColor = System.Drawing.Color.DarkGreen
        '
        'CK_SUP
        '
        Me.CK_SUP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.CK_SUP.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_SUP.Checked = True
        Me.CK_SUP.CheckSignSize = New System.Drawing.Size(18, 18)
        Me.CK_SUP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_SUP.CheckValue = "Y"
        Me.CK_SUP.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_SUP.Location = New System.Drawing.Point(414, 6)
        Me.CK_SUP.Name = "CK_SUP"
        Me.CK_SUP.Size = New System.Drawing.Size(100, 23)
        Me.CK_SUP.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CK_SUP.TabIndex = 112
        Me.CK_SUP.Tag = "SU"
        Me.CK_SUP.Text = "Superiori"
        Me.CK_SUP.TextColor = System.Drawing.Color.DarkGreen
        '
        'IGrid_DAassegnare
        '
        Me.IGrid_DAassegnare.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.IGrid_DAassegnare.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Standard3D
        Me.IGrid_DAassegnare.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Sunken
        Me.IGrid_DAassegnare.DefaultAutoGroupRow.Height = 24
        Me.IGrid_DAassegnare.DefaultCol.ShowWhenGrouped = True
        Me.IGrid_DAassegnare.DefaultRow.Height = 24
        Me.IGrid_DAassegnare.DefaultRow.NormalCellHeight = 24
        Me.IGrid_DAassegnare.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGrid_DAassegnare.Footer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IGrid_DAassegnare.Footer.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGrid_DAassegnare.Footer.ForeColor = System.Drawing.Color.Navy
        Me.IGrid_DAassegnare.Footer.Height = 70
        Me.IGrid_DAassegnare.Footer.SeparatingLine = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.Color.Silver, 2, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.IGrid_DAassegnare.Footer.Visible = True
        Me.IGrid_DAassegnare.ForeColor = System.Drawing.Color.Black
        Me.IGrid_DAassegnare.GroupBox.Visible = True
        Me.IGrid_DAassegnare.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Standard3D
        Me.IGrid_DAassegnare.Header.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGrid_DAassegnare.Header.Height = 22
        Me.IGrid_DAassegnare.HScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Always
        Me.IGrid_DAassegnare.ImageList = Me.ImageListGriglia
        Me.IGrid_DAassegnare.Location = New System.Drawing.Point(0, 35)
        Me.IGrid_DAassegnare.Name = "IGrid_DAassegnare"
        Me.IGrid_DAassegnare.ReadOnly = True
        Me.IGrid_DAassegnare.RowMode = True
        Me.IGrid_DAassegnare.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.AllCells
        Me.IGrid_DAassegnare.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Standard3D
        Me.IGrid_DAassegnare.ScrollBarSettings.ImageList = Me.ImageListGriglia
        Me.IGrid_DAassegnare.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.IGrid_DAassegnare.Size = New System.Drawing.Size(514, 370)
        Me.IGrid_DAassegnare.TabIndex = 0
        Me.IGrid_DAassegnare.UIStrings.GroupBoxHintText = "Trascina la colonna da raggruppare"
        Me.IGrid_DAassegnare.UIStrings.SearchWindowLabelNext = "Successivo"
        Me.IGrid_DAassegnare.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.IGrid_DAassegnare.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, EvteRio.Windows.iGridLib.iGActions.ScrollUpOneCell, 2, Nothing, True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, EvteRio.Windows.iGridLib.iGActions.ScrollDownOneCell, 3, Nothing, True, Nothing)})
        Me.IGrid_DAassegnare.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Always
        '
        'iFilter_Daassegnare
        '
        Me.iFilter_Daassegnare.FilterBoxFont = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iFilter_Daassegnare.Grid = Me.IGrid_DAassegnare
        Me.iFilter_Daassegnare.ProcessFrozenRows = True
        Me.iFilter_Daassegnare.ReapplyFilterAfterEditing = True
        Me.iFilter_Daassegnare.ShowInterfaceTips = True
        Me.iFilter_Daassegnare.UIStrings.CustomFilterOperators.Contains = "Contiene"
        Me.iFilter_Daassegnare.UIStrings.CustomFilterOperators.DoesNotContain = "Non Contiene"
        Me.iFilter_Daassegnare.UIStrings.CustomFilterOperators.DoesNotEndWith = "Non Termna Con"
        Me.iFilter_Daassegnare.UIStrings.CustomFilterOperators.DoesNotEqual = "Non è Uguale a"
        Me.iFilter_Daassegnare.UIStrings.CustomFilterOperators.DoesNotStartWith = "Non inizia Per"
        Me.iFilter_Daassegnare.UIStrings.CustomFilterOperators.EndsWith = "Termina con"
        Me.iFilter_Daassegnare.UIStrings.CustomFilterOperators.[Equals] = "Uguale "
        Me.iFilter_Daassegnare.UIStrings.CustomFilterOperators.GreaterThan = "Piu Grande"
        Me.iFilter_Daassegnare.UIStrings.CustomFilterOperators.GreaterThanOrEqualTo = "Piu Grande o uguale"
        Me.iFilter_Daassegnare.UIStrings.CustomFilterOperators.LessThan = "Minore di"
        Me.iFilter_Daassegnare.UIStrings.CustomFilterOperators.LessThanOrEqualTo = "Minore o Uguale"
        Me.iFilter_Daassegnare.UIStrings.CustomFilterOperators.StartsWith = "Inizia Per"
        Me.iFilter_Daassegnare.UIStrings.FilterToolTip.ShowingAll = "(mostra tutto)"
        Me.iFilter_Daassegnare.UIStrings.ItemList.AbsentItemAddition = "(Assente)"
        Me.iFilter_Daassegnare.UIStrings.ItemList.BlankItem = "(Vuoto)"
        Me.iFilter_Daassegnare.UIStrings.ItemList.CheckBoxChecked = "Selezionato"
        Me.iFilter_Daassegnare.UIStrings.ItemList.CheckBoxIndeterminate = "Non determinato"
        Me.iFilter_Daassegnare.UIStrings.ItemList.CheckBoxUnchecked = "non Selezionato"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.ButtonApply = "Applica"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.ButtonCancel = "Cancella"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.CheckBoxSelectAll = "(Seleziona tutto)"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.CheckBoxSelectAllSearchResults = "(Seleziona Tutti gli Elementi di Ricerca)"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.CustomConditionsAllTrue = "Mostra anche gli elementi, se tutte le condizioni di seguito sono vere"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.CustomConditionsAtLeastOneTrue = "Mostra anche gli elementi se almeno una condizione è vera"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.DropDownButtonClear = "&Pulisci"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.DropDownButtonMoreFilters = "Piu Filtri"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.DropDownButtonTools = "&Opzioni"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.FilterBoxCaptionTemplate = "Ricerca Per {0}"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.ItemListHintNext = "Successivo"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.ItemListHintPrev = "Precedente"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.MenuItemClearColumnFilter = "Pulisci i Filtri di Colonna"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.MenuItemClearGridFilter = "Pulisci i Filtri in GRiglia"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.MenuItemKeepAbsentCheckedItems = "Mantieni elementi assenti"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.MenuItemReapplyFilterAfterEditing = "Riapplica filtro dopo la modifica"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.MenuItemRestoreGridFilter = "Rest&ore i Filtri nella Griglia ..."
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.MenuItemSaveGridFilter = "Salva i Filtri nella Griglia"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.MenuItemShowInterfaceTips = "Mostra interfaccia suggerimenti"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.NoItemsAtAll = "Nessun Elemento da Mostrare"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.NoItemsInSearchResults = "Nessun Elemento Meccia con la Ricerca"
        Me.iFilter_Daassegnare.UIStrings.MainControlsTexts.SearchBoxWatermark = "Ricerca "
        Me.iFilter_Daassegnare.UIStrings.MainControlsToolTips.ButtonCancel = "Annulla le modifiche e chiudi la finestra di dialogo (ESC)"
        Me.iFilter_Daassegnare.UIStrings.MainControlsToolTips.ButtonOK = "Applica il filtro e chiudi la finestra di dialogo (Invio)"
        Me.iFilter_Daassegnare.UIStrings.MainControlsToolTips.CustomFilterDatePickerLine2 = "(Fare clic o premere Spazio per selezionare la data)"
        Me.iFilter_Daassegnare.UIStrings.MainControlsToolTips.CustomFilterOperatorLine2 = "(Clicca o premi Spazio per cambiare)"
        Me.iFilter_Daassegnare.UIStrings.MainControlsToolTips.CustomFilterRemoveIconLine1 = "Rimuovi icona"
        Me.iFilter_Daassegnare.UIStrings.MainControlsToolTips.CustomFilterRemoveIconLine2 = "(Fare clic o premere Spazio per rimuovere la condizione)"
        Me.iFilter_Daassegnare.UIStrings.MainControlsToolTips.DropDownButtonClear = "Cancella i comandi del filtro (Alt + C)"
        Me.iFilter_Daassegnare.UIStrings.MainControlsToolTips.DropDownButtonMoreFilters = "Aggiungi condizioni personalizzate (Alt + M)"
        Me.iFilter_Daassegnare.UIStrings.MainControlsToolTips.DropDownButtonTools = "Strumenti Extra (Alt+T)"
        Me.iFilter_Daassegnare.UIStrings.MainControlsToolTips.ItemListLine1 = "Fai clic o premi Spazio per selezionare/deselezionare"
        '
        'iFilter_Zonario
        '
        Me.iFilter_Zonario.FilterBoxFont = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iFilter_Zonario.Grid = Me.IGrid_zonario
        Me.iFilter_Zonario.ProcessFrozenRows = True
        Me.iFilter_Zonario.ReapplyFilterAfterEditing = True
        Me.iFilter_Zonario.ShowInterfaceTips = True
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.Contains = "Contiene"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.DoesNotContain = "Non Contiene"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.DoesNotEndWith = "Non Termna Con"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.DoesNotEqual = "Non è Uguale a"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.DoesNotStartWith = "Non inizia Per"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.EndsWith = "Termina con"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.[Equals] = "Uguale "
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.GreaterThan = "Piu Grande"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.GreaterThanOrEqualTo = "Piu Grande o uguale"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.LessThan = "Minore di"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.LessThanOrEqualTo = "Minore o Uguale"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.StartsWith = "Inizia Per"
        Me.iFilter_Zonario.UIStrings.FilterToolTip.ShowingAll = "(mostra tutto)"
        Me.iFilter_Zonario.UIStrings.ItemList.AbsentItemAddition = "(Assente)"
        Me.iFilter_Zonario.UIStrings.ItemList.BlankItem = "(Vuoto)"
        Me.iFilter_Zonario.UIStrings.ItemList.CheckBoxChecked = "Selezionato"
        Me.iFilter_Zonario.UIStrings.ItemList.CheckBoxIndeterminate = "Non determinato"
        Me.iFilter_Zonario.UIStrings.ItemList.CheckBoxUnchecked = "non Selezionato"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.ButtonApply = "Applica"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.ButtonCancel = "Cancella"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.CheckBoxSelectAll = "(Seleziona tutto)"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.CheckBoxSelectAllSearchResults = "(Seleziona Tutti gli Elementi di Ricerca)"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.CustomConditionsAllTrue = "Mostra anche gli elementi, se tutte le condizioni di seguito sono vere"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.CustomConditionsAtLeastOneTrue = "Mostra anche gli elementi se almeno una condizione è vera"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.DropDownButtonClear = "&Pulisci"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.DropDownButtonMoreFilters = "Piu Filtri"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.DropDownButtonTools = "&Opzioni"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.FilterBoxCaptionTemplate = "Ricerca Per {0}"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.ItemListHintNext = "Successivo"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.ItemListHintPrev = "Precedente"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.MenuItemClearColumnFilter = "Pulisci i Filtri di Colonna"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.MenuItemClearGridFilter = "Pulisci i Filtri in GRiglia"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.MenuItemKeepAbsentCheckedItems = "Mantieni elementi assenti"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.MenuItemReapplyFilterAfterEditing = "Riapplica filtro dopo la modifica"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.MenuItemRestoreGridFilter = "Rest&ore i Filtri nella Griglia ..."
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.MenuItemSaveGridFilter = "Salva i Filtri nella Griglia"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.MenuItemShowInterfaceTips = "Mostra interfaccia suggerimenti"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.NoItemsAtAll = "Nessun Elemento da Mostrare"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.NoItemsInSearchResults = "Nessun Elemento Meccia con la Ricerca"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.SearchBoxWatermark = "Ricerca "
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.ButtonCancel = "Annulla le modifiche e chiudi la finestra di dialogo (ESC)"
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.ButtonOK = "Applica il filtro e chiudi la finestra di dialogo (Invio)"
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.CustomFilterDatePickerLine2 = "(Fare clic o premere Spazio per selezionare la data)"
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.CustomFilterOperatorLine2 = "(Clicca o premi Spazio per cambiare)"
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.CustomFilterRemoveIconLine1 = "Rimuovi icona"
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.CustomFilterRemoveIconLine2 = "(Fare clic o premere Spazio per rimuovere la condizione)"
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.DropDownButtonClear = "Cancella i comandi del filtro (Alt + C)"
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.DropDownButtonMoreFilters = "Aggiungi condizioni personalizzate (Alt + M)"
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.DropDownButtonTools = "Strumenti Extra (Alt+T)"
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.ItemListLine1 = "Fai clic o premi Spazio per selezionare/deselezionare"
        '
        'LabelXWait
        '
        Me.LabelXWait.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        '
        '
        Me.LabelXWait.BackgroundStyle.BackColor = System.Drawing.Color.White
        Me.LabelXWait.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Double
        Me.LabelXWait.BackgroundStyle.BorderBottomColor = System.Drawing.Color.GreenYellow
        Me.LabelXWait.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelXWait.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Double
        Me.LabelXWait.BackgroundStyle.BorderLeftColor = System.Drawing.Color.Navy
        Me.LabelXWait.BackgroundStyle.BorderLeftWidth = 1
        Me.LabelXWait.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Double
        Me.LabelXWait.BackgroundStyle.BorderRightColor = System.Drawing.Color.Navy
        Me.LabelXWait.BackgroundStyle.BorderRightWidth = 1
        Me.LabelXWait.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Double
        Me.LabelXWait.BackgroundStyle.BorderTopColor = System.Drawing.Color.Green
        Me.LabelXWait.BackgroundStyle.BorderTopWidth = 1
        Me.LabelXWait.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelXWait.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXWait.ForeColor = System.Drawing.Color.Navy
        Me.LabelXWait.Image = CType(resources.GetObject("LabelXWait.Image"), System.Drawing.Image)
        Me.LabelXWait.Location = New System.Drawing.Point(357, 238)
        Me.LabelXWait.Name = "LabelXWait"
        Me.LabelXWait.Size = New System.Drawing.Size(298, 60)
        Me.LabelXWait.TabIndex = 247
        Me.LabelXWait.Text = "Caricamento dati in corso..."
        Me.LabelXWait.TextAlignment = System.Drawing.StringAlignment.Center
        Me.LabelXWait.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelXWait.Visible = False
        Me.LabelXWait.WordWrap = True
        '
        'ProgressBar_Caricamento
        '
        Me.ProgressBar_Caricamento.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.ProgressBar_Caricamento.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressBar_Caricamento.ChunkColor = System.Drawing.Color.Green
        Me.ProgressBar_Caricamento.ChunkColor2 = System.Drawing.Color.Green
        Me.ProgressBar_Caricamento.Location = New System.Drawing.Point(357, 300)
        Me.ProgressBar_Caricamento.Name = "ProgressBar_Caricamento"
        Me.ProgressBar_Caricamento.ProgressType = DevComponents.DotNetBar.eProgressItemType.Marquee
        Me.ProgressBar_Caricamento.Size = New System.Drawing.Size(298, 23)
        Me.ProgressBar_Caricamento.Step = 20
        Me.ProgressBar_Caricamento.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ProgressBar_Caricamento.TabIndex = 248
        Me.ProgressBar_Caricamento.Text = "Caricamento in corso ... "
        Me.ProgressBar_Caricamento.TextVisible = True
        Me.ProgressBar_Caricamento.Value = 50
        Me.ProgressBar_Caricamento.Visible = False
        '
        'URicerche
        '
        Me.URicerche.BackColor = System.Drawing.Color.White
        Me.URicerche.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.URicerche.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.URicerche.Location = New System.Drawing.Point(170, 214)
        Me.URicerche.Name = "URicerche"
        Me.URicerche.Size = New System.Drawing.Size(673, 132)
        Me.URicerche.TabIndex = 258
        Me.URicerche.Visible = False
        '
        'LBL_TITOLO
        '
        Me.LBL_TITOLO.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LBL_TITOLO.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LBL_TITOLO.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LBL_TITOLO.BackgroundStyle.BorderBottomWidth = 1
        Me.LBL_TITOLO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LBL_TITOLO.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TITOLO.ForeColor = System.Drawing.Color.DarkGreen
        Me.LBL_TITOLO.Image = CType(resources.GetObject("LBL_TITOLO.Image"), System.Drawing.Image)
        Me.LBL_TITOLO.Location = New System.Drawing.Point(3, 4)
        Me.LBL_TITOLO.Margin = New System.Windows.Forms.Padding(4)
        Me.LBL_TITOLO.Name = "LBL_TITOLO"
        Me.LBL_TITOLO.PaddingRight = 2
        Me.LBL_TITOLO.Size = New System.Drawing.Size(999, 26)
        Me.LBL_TITOLO.TabIndex = 218
        Me.LBL_TITOLO.Text = "ASSOCIA SUB AGENTE XX USO PROVE"
        Me.LBL_TITOLO.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'Frm_SubAgente_Zonario_AnnoSuc
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1012, 561)
        Me.Controls.Add(Me.URicerche)
        Me.Controls.Add(Me.LabelXWait)
        Me.Controls.Add(Me.ProgressBar_Caricamento)
        Me.Controls.Add(Me.Panel_Zone_daassociare)
        Me.Controls.Add(Me.eX_Splitter)
        Me.Controls.Add(Me.Panel_ZONE_ASSEGNATE)
        Me.Controls.Add(Me.Panel_selezineSUBAGENTE)
        Me.Controls.Add(Me.Panel_TOP)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_SubAgente_Zonario_AnnoSuc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ASSOCIA SUB AGENTE"
        Me.Panel_TOP.ResumeLayout(False)
        Me.Panel_selezineSUBAGENTE.ResumeLayout(False)
        Me.Panel_ZONE_ASSEGNATE.ResumeLayout(False)
        CType(Me.IGrid_zonario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Zone_daassociare.ResumeLayout(False)
        CType(Me.IGrid_DAassegnare, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_TOP As DevComponents.DotNetBar.PanelEx
    Friend WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Panel_selezineSUBAGENTE As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Panel_ZONE_ASSEGNATE As DevComponents.DotNetBar.PanelEx
    Friend WithEvents eX_Splitter As DevComponents.DotNetBar.ExpandableSplitter
    Friend WithEvents Panel_Zone_daassociare As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Label_Titolo As DevComponents.DotNetBar.LabelX
    Friend WithEvents IGrid_DAassegnare As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents ImageListGriglia As System.Windows.Forms.ImageList
    Friend WithEvents CK_EE As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CK_MM As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CK_SUP As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents IGrid_zonario As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents iFilter_Daassegnare As EvteRio.Windows.iGridLib.Filtering.iGAutoFilterManager
    Friend WithEvents cmdAssocia As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdDeassocia As DevComponents.DotNetBar.ButtonX
    Friend WithEvents iFilter_Zonario As EvteRio.Windows.iGridLib.Filtering.iGAutoFilterManager
    Friend WithEvents CmStampElenco_Agente As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdElimina As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelXWait As DevComponents.DotNetBar.LabelX
    Friend WithEvents ProgressBar_Caricamento As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents tot_Classi3EE As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents tot_alunni3EE As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents tot_Classi1EE As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents tot_alunni1EE As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents tot_Classi1mm As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents tot_alunni1mm As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents tot_Classi1SU As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents tot_alunni1su As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents tot_alunni3su As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents tot_Classi3su As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents CmStampElenco_Tutti As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtCodSubAgenzia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtSubAgenzia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents URicerche As CALRIRIA.ObtaFen.ucRicerche
    Friend WithEvents LBL_TITOLO As DevComponents.DotNetBar.LabelX
End Class
