<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmArchivioBase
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmArchivioBase))
        Me.ToolStrip = New DevComponents.DotNetBar.Bar()
        Me.Li_ModInsDel = New DevComponents.DotNetBar.LabelItem()
        Me.TModifica = New DevComponents.DotNetBar.ButtonItem()
        Me.Tadd = New DevComponents.DotNetBar.ButtonItem()
        Me.Tminimizza = New DevComponents.DotNetBar.ButtonItem()
        Me.LI_Exit = New DevComponents.DotNetBar.LabelItem()
        Me.TEsci = New DevComponents.DotNetBar.ButtonItem()
        Me.UGriglia = New CALRIRIA.GRIGLIA.uc.ucGriglia()
        CType(Me.ToolStrip, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.AccessibleDescription = "Bar1 (ToolStrip)"
        Me.ToolStrip.AccessibleName = "Bar1"
        Me.ToolStrip.AccessibleRole = System.Windows.Forms.AccessibleRole.MenuBar
        Me.ToolStrip.AntiAlias = True
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.BarType = DevComponents.DotNetBar.eBarType.MenuBar
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStrip.DockedBorderStyle = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ToolStrip.FadeEffect = True
        Me.ToolStrip.Font = New System.Drawing.Font("Segoe UI", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip.ImageSize = DevComponents.DotNetBar.eBarImageSize.Medium
        Me.ToolStrip.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Li_ModInsDel, Me.Tminimizza, Me.LI_Exit, Me.TEsci})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.SingleLineColor = System.Drawing.Color.Green
        Me.ToolStrip.Size = New System.Drawing.Size(959, 70)
        Me.ToolStrip.Stretch = True
        Me.ToolStrip.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2010
        Me.ToolStrip.TabIndex = 58
        Me.ToolStrip.TabNavigation = True
        Me.ToolStrip.TabStop = False
        Me.ToolStrip.ThemeAware = True
        '
        'Li_ModInsDel
        '
        Me.Li_ModInsDel.BeginGroup = True
        Me.Li_ModInsDel.Name = "Li_ModInsDel"
        Me.Li_ModInsDel.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.TModifica})
        Me.Li_ModInsDel.ThemeAware = True
        '
        'TModifica
        '
        Me.TModifica.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.TModifica.ForeColor = System.Drawing.Color.Navy
        Me.TModifica.Image = CType(resources.GetObject("TModifica.Image"), System.Drawing.Image)
        Me.TModifica.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TModifica.Name = "TModifica"
        Me.TModifica.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Tadd})
        Me.TModifica.Text = "Modifica"
        Me.TModifica.ThemeAware = True
        '
        'Tadd
        '
        Me.Tadd.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.Tadd.ForeColor = System.Drawing.Color.Navy
        Me.Tadd.Image = CType(resources.GetObject("Tadd.Image"), System.Drawing.Image)
        Me.Tadd.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Tadd.Name = "Tadd"
        Me.Tadd.Text = "Nuovo"
        Me.Tadd.ThemeAware = True
        '
        'Tminimizza
        '
        Me.Tminimizza.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.Tminimizza.FontBold = True
        Me.Tminimizza.ForeColor = System.Drawing.Color.DarkOrange
        Me.Tminimizza.Image = CType(resources.GetObject("Tminimizza.Image"), System.Drawing.Image)
        Me.Tminimizza.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Tminimizza.Name = "Tminimizza"
        Me.Tminimizza.Text = "Minimizza"
        Me.Tminimizza.ThemeAware = True
        '
        'LI_Exit
        '
        Me.LI_Exit.BeginGroup = True
        Me.LI_Exit.Name = "LI_Exit"
        Me.LI_Exit.ThemeAware = True
        '
        'TEsci
        '
        Me.TEsci.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.TEsci.FontBold = True
        Me.TEsci.ForeColor = System.Drawing.Color.Red
        Me.TEsci.HoverImage = CType(resources.GetObject("TEsci.HoverImage"), System.Drawing.Image)
        Me.TEsci.Image = CType(resources.GetObject("TEsci.Image"), System.Drawing.Image)
        Me.TEsci.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TEsci.Name = "TEsci"
        Me.TEsci.Text = "Esci"
        Me.TEsci.ThemeAware = True
        '
        'UGriglia
        '
        Me.UGriglia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UGriglia.GetObjList = Nothing
        Me.UGriglia.GetStatoRigaInModifica = False
        Me.UGriglia.Location = New System.Drawing.Point(0, 77)
        Me.UGriglia.Name = "UGriglia"
        Me.UGriglia.SetGrigliaEditabile = False
        Me.UGriglia.SetisInizializzataGriglia = False
        Me.UGriglia.SetRigheCancellate = 0
        Me.UGriglia.SetRigheModificate = 0
        Me.UGriglia.SetStringaFiltriAttiviGrid = ""
        Me.UGriglia.SetTipoSelezione = False
        Me.UGriglia.SetVisibilitaNavigator = False
        Me.UGriglia.Size = New System.Drawing.Size(959, 542)
        Me.UGriglia.TabIndex = 245
        '
        'FrmArchivioBase
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(959, 619)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.UGriglia)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmArchivioBase"
        Me.Text = "Form1"
        CType(Me.ToolStrip, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents ToolStrip As DevComponents.DotNetBar.Bar
    Private WithEvents Li_ModInsDel As DevComponents.DotNetBar.LabelItem
    Private WithEvents Tminimizza As DevComponents.DotNetBar.ButtonItem
    Private WithEvents LI_Exit As DevComponents.DotNetBar.LabelItem
    Private WithEvents TEsci As DevComponents.DotNetBar.ButtonItem
    Private WithEvents TModifica As DevComponents.DotNetBar.ButtonItem
    Private WithEvents Tadd As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents UGriglia As CALRIRIA.GRIGLIA.uc.ucGriglia
End Class
