<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_ArchiviBase_SediScolastiche
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ArchiviBase_SediScolastiche))
        Me.panel_Atridati = New DevComponents.DotNetBar.ExpandablePanel()
        Me.Tab_AltriDAti = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.UGrigliaPlessi = New CALRIRIA.ObtaFen.UcGriglia()
        Me.tab_Plessi = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Label_NUMERO_DOCENTI = New DevComponents.DotNetBar.LabelX()
        Me.Label_ALARM = New DevComponents.DotNetBar.LabelX()
        Me.uGrigliaDocenti = New CALRIRIA.ObtaFen.UcGriglia()
        Me.Tab_Docenti = New DevComponents.DotNetBar.SuperTabItem()
        Me.Labelinfo = New DevComponents.DotNetBar.LabelX()
        Me.uToolBar = New CALRIRIA.ObtaFen.UctoolBarClassica()
        Me.ucgriglia = New CALRIRIA.ObtaFen.UcGriglia()
        Me.WaitManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.CALRIRIA.ObtaFen.WaitForm), True, True)
        Me.CK_SOLO_DOCENTI = New DevExpress.XtraEditors.CheckEdit()
        Me.panel_Atridati.SuspendLayout()
        CType(Me.Tab_AltriDAti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_AltriDAti.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.CK_SOLO_DOCENTI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panel_Atridati
        '
        Me.panel_Atridati.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.panel_Atridati.CanvasColor = System.Drawing.SystemColors.Control
        Me.panel_Atridati.CollapseDirection = DevComponents.DotNetBar.eCollapseDirection.RightToLeft
        Me.panel_Atridati.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.panel_Atridati.Controls.Add(Me.Tab_AltriDAti)
        '
        '
        '
        Me.panel_Atridati.DisabledBackColor = System.Drawing.Color.Empty
        Me.panel_Atridati.ExpandButtonAlignment = DevComponents.DotNetBar.eTitleButtonAlignment.Left
        Me.panel_Atridati.Expanded = False
        Me.panel_Atridati.ExpandedBounds = New System.Drawing.Rectangle(39, 50, 900, 512)
        Me.panel_Atridati.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panel_Atridati.HideControlsWhenCollapsed = True
        Me.panel_Atridati.Location = New System.Drawing.Point(1134, 50)
        Me.panel_Atridati.Name = "panel_Atridati"
        Me.panel_Atridati.ShowFocusRectangle = True
        Me.panel_Atridati.Size = New System.Drawing.Size(30, 512)
        Me.panel_Atridati.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panel_Atridati.Style.BackColor1.Color = System.Drawing.Color.White
        Me.panel_Atridati.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.Style.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.panel_Atridati.Style.BorderWidth = 2
        Me.panel_Atridati.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedText
        Me.panel_Atridati.Style.GradientAngle = 90
        Me.panel_Atridati.Style.TextTrimming = System.Drawing.StringTrimming.Word
        Me.panel_Atridati.Style.WordWrap = True
        Me.panel_Atridati.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.StyleMouseDown.BorderWidth = 2
        Me.panel_Atridati.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.StyleMouseOver.BorderColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TabIndex = 110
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
        Me.panel_Atridati.TitleStyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.TitleStyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TitleStyleMouseDown.ForeColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TitleStyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.TitleStyleMouseOver.BorderColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TitleText = "ALTRI DATI"
        '
        'Tab_AltriDAti
        '
        Me.Tab_AltriDAti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_AltriDAti.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Tab_AltriDAti.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.Tab_AltriDAti.ControlBox.MenuBox.Name = ""
        Me.Tab_AltriDAti.ControlBox.Name = ""
        Me.Tab_AltriDAti.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Tab_AltriDAti.ControlBox.MenuBox, Me.Tab_AltriDAti.ControlBox.CloseBox})
        Me.Tab_AltriDAti.Controls.Add(Me.SuperTabControlPanel1)
        Me.Tab_AltriDAti.Controls.Add(Me.SuperTabControlPanel2)
        Me.Tab_AltriDAti.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_AltriDAti.ForeColor = System.Drawing.Color.Black
        Me.Tab_AltriDAti.Location = New System.Drawing.Point(4, 27)
        Me.Tab_AltriDAti.Name = "Tab_AltriDAti"
        Me.Tab_AltriDAti.ReorderTabsEnabled = True
        Me.Tab_AltriDAti.SelectedTabFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Tab_AltriDAti.SelectedTabIndex = 0
        Me.Tab_AltriDAti.Size = New System.Drawing.Size(23, 482)
        Me.Tab_AltriDAti.TabFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_AltriDAti.TabIndex = 2
        Me.Tab_AltriDAti.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tab_Plessi, Me.Tab_Docenti})
        Me.Tab_AltriDAti.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.OneNote2007
        Me.Tab_AltriDAti.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.UGrigliaPlessi)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 29)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(23, 453)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.tab_Plessi
        '
        'UGrigliaPlessi
        '
        Me.UGrigliaPlessi.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UGrigliaPlessi.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGrigliaPlessi.Location = New System.Drawing.Point(2, 0)
        Me.UGrigliaPlessi.Name = "UGrigliaPlessi"
        Me.UGrigliaPlessi.SetIndicegriglia = -1
        Me.UGrigliaPlessi.Size = New System.Drawing.Size(21, 447)
        Me.UGrigliaPlessi.TabIndex = 250
        '
        'tab_Plessi
        '
        Me.tab_Plessi.AttachedControl = Me.SuperTabControlPanel1
        Me.tab_Plessi.CloseButtonVisible = False
        Me.tab_Plessi.GlobalItem = False
        Me.tab_Plessi.Name = "tab_Plessi"
        Me.tab_Plessi.TabFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tab_Plessi.Text = "Plessi"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.Label_NUMERO_DOCENTI)
        Me.SuperTabControlPanel2.Controls.Add(Me.Label_ALARM)
        Me.SuperTabControlPanel2.Controls.Add(Me.uGrigliaDocenti)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 29)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(23, 453)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.Tab_Docenti
        Me.SuperTabControlPanel2.Visible = False
        '
        'Label_NUMERO_DOCENTI
        '
        Me.Label_NUMERO_DOCENTI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_NUMERO_DOCENTI.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_NUMERO_DOCENTI.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_NUMERO_DOCENTI.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_NUMERO_DOCENTI.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label_NUMERO_DOCENTI.Image = CType(resources.GetObject("Label_NUMERO_DOCENTI.Image"), System.Drawing.Image)
        Me.Label_NUMERO_DOCENTI.Location = New System.Drawing.Point(4, 426)
        Me.Label_NUMERO_DOCENTI.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_NUMERO_DOCENTI.Name = "Label_NUMERO_DOCENTI"
        Me.Label_NUMERO_DOCENTI.PaddingRight = 2
        Me.Label_NUMERO_DOCENTI.Size = New System.Drawing.Size(15, 22)
        Me.Label_NUMERO_DOCENTI.TabIndex = 253
        Me.Label_NUMERO_DOCENTI.Text = "NUMERO DOCENTI : "
        Me.Label_NUMERO_DOCENTI.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Label_ALARM
        '
        Me.Label_ALARM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_ALARM.BackColor = System.Drawing.Color.WhiteSmoke
        '
        '
        '
        Me.Label_ALARM.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Dash
        Me.Label_ALARM.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Red
        Me.Label_ALARM.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_ALARM.BackgroundStyle.BorderColor = System.Drawing.Color.Red
        Me.Label_ALARM.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Dash
        Me.Label_ALARM.BackgroundStyle.BorderLeftWidth = 1
        Me.Label_ALARM.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Dash
        Me.Label_ALARM.BackgroundStyle.BorderRightWidth = 1
        Me.Label_ALARM.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Dash
        Me.Label_ALARM.BackgroundStyle.BorderTopWidth = 1
        Me.Label_ALARM.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_ALARM.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ALARM.ForeColor = System.Drawing.Color.Red
        Me.Label_ALARM.Image = CType(resources.GetObject("Label_ALARM.Image"), System.Drawing.Image)
        Me.Label_ALARM.ImageTextSpacing = 15
        Me.Label_ALARM.Location = New System.Drawing.Point(3, 348)
        Me.Label_ALARM.Name = "Label_ALARM"
        Me.Label_ALARM.Size = New System.Drawing.Size(0, 53)
        Me.Label_ALARM.TabIndex = 252
        Me.Label_ALARM.Text = "CI SONO DOCENTI INSERITI OFF LINE"
        Me.Label_ALARM.TextAlignment = System.Drawing.StringAlignment.Center
        Me.Label_ALARM.Visible = False
        '
        'uGrigliaDocenti
        '
        Me.uGrigliaDocenti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uGrigliaDocenti.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uGrigliaDocenti.Location = New System.Drawing.Point(2, 0)
        Me.uGrigliaDocenti.Name = "uGrigliaDocenti"
        Me.uGrigliaDocenti.SetIndicegriglia = -1
        Me.uGrigliaDocenti.Size = New System.Drawing.Size(21, 419)
        Me.uGrigliaDocenti.TabIndex = 251
        '
        'Tab_Docenti
        '
        Me.Tab_Docenti.AttachedControl = Me.SuperTabControlPanel2
        Me.Tab_Docenti.GlobalItem = False
        Me.Tab_Docenti.Name = "Tab_Docenti"
        Me.Tab_Docenti.TabFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Docenti.Text = "Docenti"
        '
        'Labelinfo
        '
        Me.Labelinfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Labelinfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer))
        '
        '
        '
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
        Me.Labelinfo.Size = New System.Drawing.Size(544, 44)
        Me.Labelinfo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Labelinfo.TabIndex = 247
        Me.Labelinfo.Text = "SEDI SCOLASTICHE"
        '
        'uToolBar
        '
        Me.uToolBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uToolBar.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.uToolBar.Location = New System.Drawing.Point(551, 0)
        Me.uToolBar.Name = "uToolBar"
        Me.uToolBar.SetInterfaccia = CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.Tipo
        Me.uToolBar.Size = New System.Drawing.Size(618, 44)
        Me.uToolBar.TabIndex = 248
        '
        'ucgriglia
        '
        Me.ucgriglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ucgriglia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucgriglia.Location = New System.Drawing.Point(0, 50)
        Me.ucgriglia.Name = "ucgriglia"
        Me.ucgriglia.SetIndicegriglia = -1
        Me.ucgriglia.Size = New System.Drawing.Size(1128, 514)
        Me.ucgriglia.TabIndex = 249
        '
        'WaitManager
        '
        Me.WaitManager.ClosingDelay = 500
        '
        'CK_SOLO_DOCENTI
        '
        Me.CK_SOLO_DOCENTI.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CK_SOLO_DOCENTI.EditValue = True
        Me.CK_SOLO_DOCENTI.Location = New System.Drawing.Point(333, 11)
        Me.CK_SOLO_DOCENTI.Name = "CK_SOLO_DOCENTI"
        Me.CK_SOLO_DOCENTI.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.CK_SOLO_DOCENTI.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_SOLO_DOCENTI.Properties.Appearance.ForeColor = System.Drawing.Color.Green
        Me.CK_SOLO_DOCENTI.Properties.Appearance.Options.UseBackColor = True
        Me.CK_SOLO_DOCENTI.Properties.Appearance.Options.UseFont = True
        Me.CK_SOLO_DOCENTI.Properties.Appearance.Options.UseForeColor = True
        Me.CK_SOLO_DOCENTI.Properties.Caption = "SOLO SCUOLE CON DOCENTI"
        Me.CK_SOLO_DOCENTI.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgToggle1
        Me.CK_SOLO_DOCENTI.Properties.CheckBoxOptions.SvgColorChecked = System.Drawing.Color.Green
        Me.CK_SOLO_DOCENTI.Properties.CheckBoxOptions.SvgColorUnchecked = System.Drawing.Color.Red
        Me.CK_SOLO_DOCENTI.Properties.ImageOptions.ImageUriUnchecked.Uri = "Apply"
        Me.CK_SOLO_DOCENTI.Size = New System.Drawing.Size(200, 26)
        Me.CK_SOLO_DOCENTI.TabIndex = 251
        '
        'Frm_ArchiviBase_SediScolastiche
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1167, 561)
        Me.ControlBox = False
        Me.Controls.Add(Me.CK_SOLO_DOCENTI)
        Me.Controls.Add(Me.Labelinfo)
        Me.Controls.Add(Me.panel_Atridati)
        Me.Controls.Add(Me.uToolBar)
        Me.Controls.Add(Me.ucgriglia)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_ArchiviBase_SediScolastiche"
        Me.Text = "Archivio Istituti"
        Me.panel_Atridati.ResumeLayout(False)
        CType(Me.Tab_AltriDAti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_AltriDAti.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.CK_SOLO_DOCENTI.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uToolBar As UctoolBarClassica
    Friend WithEvents ucgriglia As UcGriglia
    Friend WithEvents UGrigliaPlessi As UcGriglia
    Friend WithEvents uGrigliaDocenti As UcGriglia
    Private WithEvents panel_Atridati As DevComponents.DotNetBar.ExpandablePanel
    Private WithEvents Labelinfo As DevComponents.DotNetBar.LabelX
    Private WithEvents Tab_AltriDAti As DevComponents.DotNetBar.SuperTabControl
    Private WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Private WithEvents tab_Plessi As DevComponents.DotNetBar.SuperTabItem
    Private WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Private WithEvents Tab_Docenti As DevComponents.DotNetBar.SuperTabItem
    Private WithEvents Label_ALARM As DevComponents.DotNetBar.LabelX
    Private WithEvents Label_NUMERO_DOCENTI As DevComponents.DotNetBar.LabelX
    Friend WithEvents WaitManager As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents CK_SOLO_DOCENTI As DevExpress.XtraEditors.CheckEdit
End Class
