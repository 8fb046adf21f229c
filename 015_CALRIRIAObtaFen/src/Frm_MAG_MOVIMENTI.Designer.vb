<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_MAG_MOVIMENTI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_MAG_MOVIMENTI))
        Me.Labelinfo = New DevComponents.DotNetBar.LabelX()
        Me.Ck_Mag_RagDDT = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cmdArticolo = New DevComponents.DotNetBar.ButtonX()
        Me.Ck_Mag_Inventario = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Line2 = New DevComponents.DotNetBar.Controls.Line()
        Me.Panel_Dettaglio_Giacenza = New System.Windows.Forms.Panel()
        Me.Ck_Inventario_XMagazzino = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Panel_Sub_DettaglioGiacenza = New System.Windows.Forms.Panel()
        Me.Ck_Inventario_SoloVettore = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_Inventario_Solo_Cliente = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_Inventario_tutti_soggetti = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_Inventario_ConDettaglio = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_Inventario_Giacemza = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Line_Visualizzazione = New DevComponents.DotNetBar.Controls.Line()
        Me.Ck_Mag_Movimenti = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.panel_Atridati = New DevComponents.DotNetBar.ExpandablePanel()
        Me.ugriglia = New CALRIRIA.ObtaFen.UcGriglia()
        Me.utoolBar = New CALRIRIA.ObtaFen.UctoolBarClassica()
        Me.Panel_Dettaglio_Giacenza.SuspendLayout()
        Me.Panel_Sub_DettaglioGiacenza.SuspendLayout()
        Me.panel_Atridati.SuspendLayout()
        Me.SuspendLayout()
        '
        'Labelinfo
        '
        Me.Labelinfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Labelinfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Labelinfo.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Labelinfo.BackgroundStyle.BorderBottomColor = System.Drawing.Color.DarkGreen
        Me.Labelinfo.BackgroundStyle.BorderBottomWidth = 1
        Me.Labelinfo.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Labelinfo.BackgroundStyle.BorderTopColor = System.Drawing.Color.DarkGreen
        Me.Labelinfo.BackgroundStyle.BorderTopWidth = 5
        Me.Labelinfo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Labelinfo.Font = New System.Drawing.Font("Tahoma", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelinfo.ForeColor = System.Drawing.Color.Black
        Me.Labelinfo.Image = CType(resources.GetObject("Labelinfo.Image"), System.Drawing.Image)
        Me.Labelinfo.Location = New System.Drawing.Point(0, 0)
        Me.Labelinfo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Labelinfo.Name = "Labelinfo"
        Me.Labelinfo.Size = New System.Drawing.Size(321, 44)
        Me.Labelinfo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.Labelinfo.TabIndex = 253
        Me.Labelinfo.Text = "ELENCO MOVIMENTI"
        '
        'Ck_Mag_RagDDT
        '
        Me.Ck_Mag_RagDDT.BackColor = System.Drawing.Color.Transparent
        Me.Ck_Mag_RagDDT.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Mag_RagDDT.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Mag_RagDDT.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck_Mag_RagDDT.Location = New System.Drawing.Point(141, 114)
        Me.Ck_Mag_RagDDT.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Ck_Mag_RagDDT.Name = "Ck_Mag_RagDDT"
        Me.Ck_Mag_RagDDT.Size = New System.Drawing.Size(157, 21)
        Me.Ck_Mag_RagDDT.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Ck_Mag_RagDDT.TabIndex = 90
        Me.Ck_Mag_RagDDT.Text = "Ragruppa x DDT"
        Me.Ck_Mag_RagDDT.TextColor = System.Drawing.Color.Red
        '
        'cmdArticolo
        '
        Me.cmdArticolo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdArticolo.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdArticolo.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdArticolo.Image = CType(resources.GetObject("cmdArticolo.Image"), System.Drawing.Image)
        Me.cmdArticolo.Location = New System.Drawing.Point(202, 59)
        Me.cmdArticolo.Name = "cmdArticolo"
        Me.cmdArticolo.Size = New System.Drawing.Size(96, 32)
        Me.cmdArticolo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdArticolo.TabIndex = 89
        Me.cmdArticolo.Text = "SCHEDA"
        Me.cmdArticolo.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Right
        Me.cmdArticolo.TextColor = System.Drawing.Color.OrangeRed
        Me.cmdArticolo.Tooltip = "Visualizza Libro"
        Me.cmdArticolo.Visible = False
        '
        'Ck_Mag_Inventario
        '
        Me.Ck_Mag_Inventario.BackColor = System.Drawing.Color.Transparent
        Me.Ck_Mag_Inventario.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Mag_Inventario.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Mag_Inventario.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck_Mag_Inventario.Location = New System.Drawing.Point(6, 114)
        Me.Ck_Mag_Inventario.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Ck_Mag_Inventario.Name = "Ck_Mag_Inventario"
        Me.Ck_Mag_Inventario.Size = New System.Drawing.Size(125, 21)
        Me.Ck_Mag_Inventario.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Ck_Mag_Inventario.TabIndex = 6
        Me.Ck_Mag_Inventario.Text = "Giacenza"
        Me.Ck_Mag_Inventario.TextColor = System.Drawing.Color.Red
        '
        'Line2
        '
        Me.Line2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Line2.BackColor = System.Drawing.Color.Transparent
        Me.Line2.ForeColor = System.Drawing.Color.DarkGreen
        Me.Line2.Location = New System.Drawing.Point(6, 99)
        Me.Line2.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(16, 7)
        Me.Line2.TabIndex = 83
        Me.Line2.Text = "Line4"
        Me.Line2.Thickness = 2
        '
        'Panel_Dettaglio_Giacenza
        '
        Me.Panel_Dettaglio_Giacenza.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Dettaglio_Giacenza.Controls.Add(Me.Ck_Inventario_XMagazzino)
        Me.Panel_Dettaglio_Giacenza.Controls.Add(Me.Panel_Sub_DettaglioGiacenza)
        Me.Panel_Dettaglio_Giacenza.Controls.Add(Me.Ck_Inventario_ConDettaglio)
        Me.Panel_Dettaglio_Giacenza.Controls.Add(Me.Ck_Inventario_Giacemza)
        Me.Panel_Dettaglio_Giacenza.Location = New System.Drawing.Point(2, 143)
        Me.Panel_Dettaglio_Giacenza.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel_Dettaglio_Giacenza.Name = "Panel_Dettaglio_Giacenza"
        Me.Panel_Dettaglio_Giacenza.Size = New System.Drawing.Size(293, 222)
        Me.Panel_Dettaglio_Giacenza.TabIndex = 86
        Me.Panel_Dettaglio_Giacenza.Visible = False
        '
        'Ck_Inventario_XMagazzino
        '
        Me.Ck_Inventario_XMagazzino.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Inventario_XMagazzino.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Inventario_XMagazzino.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Inventario_XMagazzino.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck_Inventario_XMagazzino.Location = New System.Drawing.Point(17, 155)
        Me.Ck_Inventario_XMagazzino.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Ck_Inventario_XMagazzino.Name = "Ck_Inventario_XMagazzino"
        Me.Ck_Inventario_XMagazzino.Size = New System.Drawing.Size(235, 23)
        Me.Ck_Inventario_XMagazzino.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Ck_Inventario_XMagazzino.TabIndex = 88
        Me.Ck_Inventario_XMagazzino.Text = "Giacenza Per Magazzino"
        Me.Ck_Inventario_XMagazzino.TextColor = System.Drawing.Color.Red
        '
        'Panel_Sub_DettaglioGiacenza
        '
        Me.Panel_Sub_DettaglioGiacenza.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Sub_DettaglioGiacenza.Controls.Add(Me.Ck_Inventario_SoloVettore)
        Me.Panel_Sub_DettaglioGiacenza.Controls.Add(Me.Ck_Inventario_Solo_Cliente)
        Me.Panel_Sub_DettaglioGiacenza.Controls.Add(Me.Ck_Inventario_tutti_soggetti)
        Me.Panel_Sub_DettaglioGiacenza.Location = New System.Drawing.Point(35, 41)
        Me.Panel_Sub_DettaglioGiacenza.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel_Sub_DettaglioGiacenza.Name = "Panel_Sub_DettaglioGiacenza"
        Me.Panel_Sub_DettaglioGiacenza.Size = New System.Drawing.Size(253, 94)
        Me.Panel_Sub_DettaglioGiacenza.TabIndex = 87
        '
        'Ck_Inventario_SoloVettore
        '
        Me.Ck_Inventario_SoloVettore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ck_Inventario_SoloVettore.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Inventario_SoloVettore.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Inventario_SoloVettore.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Inventario_SoloVettore.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck_Inventario_SoloVettore.Location = New System.Drawing.Point(10, 62)
        Me.Ck_Inventario_SoloVettore.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Ck_Inventario_SoloVettore.Name = "Ck_Inventario_SoloVettore"
        Me.Ck_Inventario_SoloVettore.Size = New System.Drawing.Size(228, 20)
        Me.Ck_Inventario_SoloVettore.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Ck_Inventario_SoloVettore.TabIndex = 86
        Me.Ck_Inventario_SoloVettore.Text = "Solo Vettore"
        Me.Ck_Inventario_SoloVettore.TextColor = System.Drawing.Color.Red
        '
        'Ck_Inventario_Solo_Cliente
        '
        Me.Ck_Inventario_Solo_Cliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ck_Inventario_Solo_Cliente.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Inventario_Solo_Cliente.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Inventario_Solo_Cliente.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Inventario_Solo_Cliente.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck_Inventario_Solo_Cliente.Location = New System.Drawing.Point(10, 33)
        Me.Ck_Inventario_Solo_Cliente.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Ck_Inventario_Solo_Cliente.Name = "Ck_Inventario_Solo_Cliente"
        Me.Ck_Inventario_Solo_Cliente.Size = New System.Drawing.Size(228, 21)
        Me.Ck_Inventario_Solo_Cliente.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Ck_Inventario_Solo_Cliente.TabIndex = 85
        Me.Ck_Inventario_Solo_Cliente.Text = "Solo Cliente/Fornitore"
        Me.Ck_Inventario_Solo_Cliente.TextColor = System.Drawing.Color.Red
        '
        'Ck_Inventario_tutti_soggetti
        '
        Me.Ck_Inventario_tutti_soggetti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ck_Inventario_tutti_soggetti.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Inventario_tutti_soggetti.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Inventario_tutti_soggetti.Checked = True
        Me.Ck_Inventario_tutti_soggetti.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Inventario_tutti_soggetti.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.Ck_Inventario_tutti_soggetti.CheckValue = Nothing
        Me.Ck_Inventario_tutti_soggetti.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck_Inventario_tutti_soggetti.Location = New System.Drawing.Point(10, 4)
        Me.Ck_Inventario_tutti_soggetti.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Ck_Inventario_tutti_soggetti.Name = "Ck_Inventario_tutti_soggetti"
        Me.Ck_Inventario_tutti_soggetti.Size = New System.Drawing.Size(228, 21)
        Me.Ck_Inventario_tutti_soggetti.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Ck_Inventario_tutti_soggetti.TabIndex = 84
        Me.Ck_Inventario_tutti_soggetti.Text = "Cliente/Fornitore + Vettore"
        Me.Ck_Inventario_tutti_soggetti.TextColor = System.Drawing.Color.DarkGreen
        '
        'Ck_Inventario_ConDettaglio
        '
        Me.Ck_Inventario_ConDettaglio.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ck_Inventario_ConDettaglio.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Inventario_ConDettaglio.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Inventario_ConDettaglio.Checked = True
        Me.Ck_Inventario_ConDettaglio.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Inventario_ConDettaglio.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_Inventario_ConDettaglio.CheckValue = "Y"
        Me.Ck_Inventario_ConDettaglio.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck_Inventario_ConDettaglio.Location = New System.Drawing.Point(17, 4)
        Me.Ck_Inventario_ConDettaglio.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Ck_Inventario_ConDettaglio.Name = "Ck_Inventario_ConDettaglio"
        Me.Ck_Inventario_ConDettaglio.Size = New System.Drawing.Size(253, 32)
        Me.Ck_Inventario_ConDettaglio.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Ck_Inventario_ConDettaglio.TabIndex = 84
        Me.Ck_Inventario_ConDettaglio.Text = "Con Dettaglio Cliente/Fornitore"
        Me.Ck_Inventario_ConDettaglio.TextColor = System.Drawing.Color.DarkGreen
        '
        'Ck_Inventario_Giacemza
        '
        Me.Ck_Inventario_Giacemza.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Inventario_Giacemza.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Inventario_Giacemza.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Inventario_Giacemza.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck_Inventario_Giacemza.Location = New System.Drawing.Point(17, 195)
        Me.Ck_Inventario_Giacemza.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Ck_Inventario_Giacemza.Name = "Ck_Inventario_Giacemza"
        Me.Ck_Inventario_Giacemza.Size = New System.Drawing.Size(235, 23)
        Me.Ck_Inventario_Giacemza.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Ck_Inventario_Giacemza.TabIndex = 85
        Me.Ck_Inventario_Giacemza.Text = "Giacenza Assoluta"
        Me.Ck_Inventario_Giacemza.TextColor = System.Drawing.Color.Red
        '
        'Line_Visualizzazione
        '
        Me.Line_Visualizzazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Line_Visualizzazione.BackColor = System.Drawing.Color.Transparent
        Me.Line_Visualizzazione.ForeColor = System.Drawing.Color.DarkGreen
        Me.Line_Visualizzazione.Location = New System.Drawing.Point(204, 40)
        Me.Line_Visualizzazione.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Line_Visualizzazione.Name = "Line_Visualizzazione"
        Me.Line_Visualizzazione.Size = New System.Drawing.Size(3, 13)
        Me.Line_Visualizzazione.TabIndex = 82
        Me.Line_Visualizzazione.Text = "Line4"
        Me.Line_Visualizzazione.Thickness = 2
        '
        'Ck_Mag_Movimenti
        '
        Me.Ck_Mag_Movimenti.BackColor = System.Drawing.Color.Transparent
        Me.Ck_Mag_Movimenti.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Mag_Movimenti.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Mag_Movimenti.Checked = True
        Me.Ck_Mag_Movimenti.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_Mag_Movimenti.CheckValue = "Y"
        Me.Ck_Mag_Movimenti.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck_Mag_Movimenti.Location = New System.Drawing.Point(6, 59)
        Me.Ck_Mag_Movimenti.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Ck_Mag_Movimenti.Name = "Ck_Mag_Movimenti"
        Me.Ck_Mag_Movimenti.Size = New System.Drawing.Size(188, 32)
        Me.Ck_Mag_Movimenti.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Ck_Mag_Movimenti.TabIndex = 5
        Me.Ck_Mag_Movimenti.Text = "Per Singolo Movimento"
        Me.Ck_Mag_Movimenti.TextColor = System.Drawing.Color.DarkGreen
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX2.Location = New System.Drawing.Point(6, 35)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(188, 21)
        Me.LabelX2.TabIndex = 3
        Me.LabelX2.Text = "Modi Di Visualizzazione"
        '
        'panel_Atridati
        '
        Me.panel_Atridati.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel_Atridati.CanvasColor = System.Drawing.SystemColors.Control
        Me.panel_Atridati.CollapseDirection = DevComponents.DotNetBar.eCollapseDirection.TopToBottom
        Me.panel_Atridati.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.panel_Atridati.Controls.Add(Me.LabelX2)
        Me.panel_Atridati.Controls.Add(Me.Ck_Mag_RagDDT)
        Me.panel_Atridati.Controls.Add(Me.Ck_Mag_Movimenti)
        Me.panel_Atridati.Controls.Add(Me.Ck_Mag_Inventario)
        Me.panel_Atridati.Controls.Add(Me.cmdArticolo)
        Me.panel_Atridati.Controls.Add(Me.Panel_Dettaglio_Giacenza)
        Me.panel_Atridati.Controls.Add(Me.Line_Visualizzazione)
        Me.panel_Atridati.Controls.Add(Me.Line2)
        Me.panel_Atridati.DisabledBackColor = System.Drawing.Color.Empty
        Me.panel_Atridati.ExpandButtonAlignment = DevComponents.DotNetBar.eTitleButtonAlignment.Left
        Me.panel_Atridati.Expanded = False
        Me.panel_Atridati.ExpandedBounds = New System.Drawing.Rectangle(695, 50, 310, 643)
        Me.panel_Atridati.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panel_Atridati.HideControlsWhenCollapsed = True
        Me.panel_Atridati.Location = New System.Drawing.Point(975, 50)
        Me.panel_Atridati.Name = "panel_Atridati"
        Me.panel_Atridati.ShowFocusRectangle = True
        Me.panel_Atridati.Size = New System.Drawing.Size(30, 643)
        Me.panel_Atridati.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panel_Atridati.Style.BackColor1.Color = System.Drawing.Color.White
        Me.panel_Atridati.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.Style.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.panel_Atridati.Style.BorderWidth = 2
        Me.panel_Atridati.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.panel_Atridati.Style.GradientAngle = 90
        Me.panel_Atridati.Style.TextTrimming = System.Drawing.StringTrimming.Word
        Me.panel_Atridati.Style.WordWrap = True
        Me.panel_Atridati.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.StyleMouseDown.BorderWidth = 2
        Me.panel_Atridati.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.StyleMouseOver.BorderColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TabIndex = 257
        Me.panel_Atridati.ThemeAware = True
        Me.panel_Atridati.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.panel_Atridati.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.TitleStyle.BorderColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TitleStyle.BorderWidth = 2
        Me.panel_Atridati.TitleStyle.Font = New System.Drawing.Font("Tahoma", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panel_Atridati.TitleStyle.ForeColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TitleStyle.GradientAngle = 90
        Me.panel_Atridati.TitleStyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.TitleStyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TitleStyleMouseDown.ForeColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TitleStyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.TitleStyleMouseOver.BorderColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TitleText = "ALTRI DATI"
        '
        'ugriglia
        '
        Me.ugriglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ugriglia.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ugriglia.Location = New System.Drawing.Point(0, 50)
        Me.ugriglia.Name = "ugriglia"
        Me.ugriglia.SetIndicegriglia = -1
        Me.ugriglia.Size = New System.Drawing.Size(972, 647)
        Me.ugriglia.TabIndex = 255
        '
        'utoolBar
        '
        Me.utoolBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.utoolBar.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.utoolBar.Location = New System.Drawing.Point(325, 0)
        Me.utoolBar.Name = "utoolBar"
        Me.utoolBar.SetInterfaccia = CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.Nessuna
        Me.utoolBar.Size = New System.Drawing.Size(683, 44)
        Me.utoolBar.TabIndex = 254
        '
        'Frm_MAG_MOVIMENTI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1006, 701)
        Me.ControlBox = False
        Me.Controls.Add(Me.panel_Atridati)
        Me.Controls.Add(Me.ugriglia)
        Me.Controls.Add(Me.utoolBar)
        Me.Controls.Add(Me.Labelinfo)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_MAG_MOVIMENTI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ELENCO MOVIMENTI"
        Me.Panel_Dettaglio_Giacenza.ResumeLayout(False)
        Me.Panel_Sub_DettaglioGiacenza.ResumeLayout(False)
        Me.panel_Atridati.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents utoolBar As UctoolBarClassica
    Friend WithEvents ugriglia As UcGriglia
    Friend WithEvents Line2 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents Panel_Dettaglio_Giacenza As System.Windows.Forms.Panel
    Friend WithEvents Panel_Sub_DettaglioGiacenza As System.Windows.Forms.Panel
    Friend WithEvents Line_Visualizzazione As DevComponents.DotNetBar.Controls.Line
    Private WithEvents Labelinfo As DevComponents.DotNetBar.LabelX
    Private WithEvents Ck_Mag_RagDDT As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents cmdArticolo As DevComponents.DotNetBar.ButtonX
    Private WithEvents Ck_Mag_Inventario As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Inventario_SoloVettore As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Inventario_Solo_Cliente As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Inventario_tutti_soggetti As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Inventario_ConDettaglio As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Inventario_Giacemza As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Mag_Movimenti As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Private WithEvents panel_Atridati As DevComponents.DotNetBar.ExpandablePanel
    Private WithEvents Ck_Inventario_XMagazzino As DevComponents.DotNetBar.Controls.CheckBoxX

End Class
