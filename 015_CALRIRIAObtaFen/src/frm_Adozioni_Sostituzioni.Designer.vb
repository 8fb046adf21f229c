<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Adozioni_Sostituzioni
    Inherits DevExpress.XtraEditors.XtraForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Adozioni_Sostituzioni))
        Me.uToolbar = New CALRIRIA.ObtaFen.UcToolBarSalvaEsci()
        Me.label_TITOLO = New DevExpress.XtraEditors.LabelControl()
        Me.separatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.splitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.grGrid_MappaScuolaOriginale = New DevExpress.XtraGrid.GridControl()
        Me.gView_MappaScuola_Originale = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.label_TitoloMappaScuola = New DevExpress.XtraEditors.LabelControl()
        Me.grGrid_MappaScuola = New DevExpress.XtraGrid.GridControl()
        Me.gView_MappaScuola = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.label_titoloAdozioni = New DevExpress.XtraEditors.LabelControl()
        Me.grGrid_Adozioni = New DevExpress.XtraGrid.GridControl()
        Me.gView_adozioni = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ToolTipController_Adozioni = New DevExpress.Utils.ToolTipController(Me.components)
        CType(Me.separatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitContainer1.Panel1.SuspendLayout()
        Me.splitContainer1.Panel2.SuspendLayout()
        Me.splitContainer1.SuspendLayout()
        CType(Me.grGrid_MappaScuolaOriginale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gView_MappaScuola_Originale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grGrid_MappaScuola, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gView_MappaScuola, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grGrid_Adozioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gView_adozioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uToolbar
        '
        Me.uToolbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uToolbar.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.uToolbar.Location = New System.Drawing.Point(1062, 0)
        Me.uToolbar.Name = "uToolbar"
        Me.uToolbar.Size = New System.Drawing.Size(134, 44)
        Me.uToolbar.TabIndex = 0
        '
        'label_TITOLO
        '
        Me.label_TITOLO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label_TITOLO.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 13.8!, System.Drawing.FontStyle.Bold)
        Me.label_TITOLO.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.label_TITOLO.Appearance.Options.UseFont = True
        Me.label_TITOLO.Appearance.Options.UseForeColor = True
        Me.label_TITOLO.Appearance.Options.UseTextOptions = True
        Me.label_TITOLO.Appearance.TextOptions.HotkeyPrefix = DevExpress.Utils.HKeyPrefix.None
        Me.label_TITOLO.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.label_TITOLO.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.label_TITOLO.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.label_TITOLO.Location = New System.Drawing.Point(0, 0)
        Me.label_TITOLO.Name = "label_TITOLO"
        Me.label_TITOLO.Padding = New System.Windows.Forms.Padding(2)
        Me.label_TITOLO.Size = New System.Drawing.Size(1062, 44)
        Me.label_TITOLO.TabIndex = 8
        Me.label_TITOLO.Text = "TABELLE ACCODAMENTO"
        '
        'separatorControl1
        '
        Me.separatorControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.separatorControl1.BackColor = System.Drawing.Color.Transparent
        Me.separatorControl1.LineColor = System.Drawing.Color.RoyalBlue
        Me.separatorControl1.Location = New System.Drawing.Point(0, 50)
        Me.separatorControl1.Name = "separatorControl1"
        Me.separatorControl1.Size = New System.Drawing.Size(1196, 23)
        Me.separatorControl1.TabIndex = 9
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 557)
        Me.Splitter1.TabIndex = 11
        Me.Splitter1.TabStop = False
        '
        'splitContainer1
        '
        Me.splitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.splitContainer1.Location = New System.Drawing.Point(12, 79)
        Me.splitContainer1.Name = "splitContainer1"
        '
        'splitContainer1.Panel1
        '
        Me.splitContainer1.Panel1.Controls.Add(Me.LabelControl1)
        Me.splitContainer1.Panel1.Controls.Add(Me.grGrid_MappaScuolaOriginale)
        Me.splitContainer1.Panel1.Controls.Add(Me.label_TitoloMappaScuola)
        Me.splitContainer1.Panel1.Controls.Add(Me.grGrid_MappaScuola)
        '
        'splitContainer1.Panel2
        '
        Me.splitContainer1.Panel2.Controls.Add(Me.label_titoloAdozioni)
        Me.splitContainer1.Panel2.Controls.Add(Me.grGrid_Adozioni)
        Me.splitContainer1.Size = New System.Drawing.Size(1173, 466)
        Me.splitContainer1.SplitterDistance = 337
        Me.splitContainer1.TabIndex = 12
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 13.8!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(3, 142)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(331, 32)
        Me.LabelControl1.TabIndex = 9
        Me.LabelControl1.Text = "Mappa Scuola Precedente"
        '
        'grGrid_MappaScuolaOriginale
        '
        Me.grGrid_MappaScuolaOriginale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grGrid_MappaScuolaOriginale.EmbeddedNavigator.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.8!, System.Drawing.FontStyle.Bold)
        Me.grGrid_MappaScuolaOriginale.EmbeddedNavigator.Appearance.Options.UseFont = True
        Me.grGrid_MappaScuolaOriginale.EmbeddedNavigator.Buttons.Append.Visible = False
        Me.grGrid_MappaScuolaOriginale.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.grGrid_MappaScuolaOriginale.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.grGrid_MappaScuolaOriginale.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.grGrid_MappaScuolaOriginale.EmbeddedNavigator.Buttons.First.Visible = False
        Me.grGrid_MappaScuolaOriginale.EmbeddedNavigator.Buttons.Remove.Visible = False
        Me.grGrid_MappaScuolaOriginale.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.grGrid_MappaScuolaOriginale.Location = New System.Drawing.Point(3, 40)
        Me.grGrid_MappaScuolaOriginale.MainView = Me.gView_MappaScuola_Originale
        Me.grGrid_MappaScuolaOriginale.Name = "grGrid_MappaScuolaOriginale"
        Me.grGrid_MappaScuolaOriginale.Size = New System.Drawing.Size(331, 96)
        Me.grGrid_MappaScuolaOriginale.TabIndex = 8
        Me.grGrid_MappaScuolaOriginale.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gView_MappaScuola_Originale})
        '
        'gView_MappaScuola_Originale
        '
        Me.gView_MappaScuola_Originale.DetailHeight = 372
        Me.gView_MappaScuola_Originale.GridControl = Me.grGrid_MappaScuolaOriginale
        Me.gView_MappaScuola_Originale.Name = "gView_MappaScuola_Originale"
        Me.gView_MappaScuola_Originale.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        '
        'label_TitoloMappaScuola
        '
        Me.label_TitoloMappaScuola.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label_TitoloMappaScuola.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 13.8!, System.Drawing.FontStyle.Bold)
        Me.label_TitoloMappaScuola.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.label_TitoloMappaScuola.Appearance.Options.UseFont = True
        Me.label_TitoloMappaScuola.Appearance.Options.UseForeColor = True
        Me.label_TitoloMappaScuola.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.label_TitoloMappaScuola.Location = New System.Drawing.Point(3, 6)
        Me.label_TitoloMappaScuola.Name = "label_TitoloMappaScuola"
        Me.label_TitoloMappaScuola.Size = New System.Drawing.Size(331, 28)
        Me.label_TitoloMappaScuola.TabIndex = 7
        Me.label_TitoloMappaScuola.Text = "Mappa Scuola a Sostituzione"
        '
        'grGrid_MappaScuola
        '
        Me.grGrid_MappaScuola.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grGrid_MappaScuola.EmbeddedNavigator.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.8!, System.Drawing.FontStyle.Bold)
        Me.grGrid_MappaScuola.EmbeddedNavigator.Appearance.Options.UseFont = True
        Me.grGrid_MappaScuola.EmbeddedNavigator.Buttons.Append.Visible = False
        Me.grGrid_MappaScuola.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.grGrid_MappaScuola.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.grGrid_MappaScuola.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.grGrid_MappaScuola.EmbeddedNavigator.Buttons.First.Visible = False
        Me.grGrid_MappaScuola.EmbeddedNavigator.Buttons.Remove.Visible = False
        Me.grGrid_MappaScuola.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.grGrid_MappaScuola.Location = New System.Drawing.Point(3, 190)
        Me.grGrid_MappaScuola.MainView = Me.gView_MappaScuola
        Me.grGrid_MappaScuola.Name = "grGrid_MappaScuola"
        Me.grGrid_MappaScuola.Size = New System.Drawing.Size(331, 273)
        Me.grGrid_MappaScuola.TabIndex = 1
        Me.grGrid_MappaScuola.UseEmbeddedNavigator = True
        Me.grGrid_MappaScuola.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gView_MappaScuola})
        '
        'gView_MappaScuola
        '
        Me.gView_MappaScuola.DetailHeight = 372
        Me.gView_MappaScuola.GridControl = Me.grGrid_MappaScuola
        Me.gView_MappaScuola.Name = "gView_MappaScuola"
        '
        'label_titoloAdozioni
        '
        Me.label_titoloAdozioni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label_titoloAdozioni.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 13.8!, System.Drawing.FontStyle.Bold)
        Me.label_titoloAdozioni.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.label_titoloAdozioni.Appearance.Options.UseFont = True
        Me.label_titoloAdozioni.Appearance.Options.UseForeColor = True
        Me.label_titoloAdozioni.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.label_titoloAdozioni.Location = New System.Drawing.Point(8, 6)
        Me.label_titoloAdozioni.Name = "label_titoloAdozioni"
        Me.label_titoloAdozioni.Size = New System.Drawing.Size(821, 28)
        Me.label_titoloAdozioni.TabIndex = 6
        Me.label_titoloAdozioni.Text = "Adozioni Precedenti Modificate"
        '
        'grGrid_Adozioni
        '
        Me.grGrid_Adozioni.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grGrid_Adozioni.EmbeddedNavigator.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.grGrid_Adozioni.EmbeddedNavigator.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.8!, System.Drawing.FontStyle.Bold)
        Me.grGrid_Adozioni.EmbeddedNavigator.Appearance.Options.UseFont = True
        Me.grGrid_Adozioni.EmbeddedNavigator.Buttons.Append.Visible = False
        Me.grGrid_Adozioni.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.grGrid_Adozioni.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.grGrid_Adozioni.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.grGrid_Adozioni.EmbeddedNavigator.Buttons.First.Visible = False
        Me.grGrid_Adozioni.EmbeddedNavigator.Buttons.Remove.Visible = False
        Me.grGrid_Adozioni.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.grGrid_Adozioni.Location = New System.Drawing.Point(3, 40)
        Me.grGrid_Adozioni.MainView = Me.gView_adozioni
        Me.grGrid_Adozioni.Name = "grGrid_Adozioni"
        Me.grGrid_Adozioni.Size = New System.Drawing.Size(821, 423)
        Me.grGrid_Adozioni.TabIndex = 2
        Me.grGrid_Adozioni.UseEmbeddedNavigator = True
        Me.grGrid_Adozioni.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gView_adozioni})
        '
        'gView_adozioni
        '
        Me.gView_adozioni.DetailHeight = 372
        Me.gView_adozioni.GridControl = Me.grGrid_Adozioni
        Me.gView_adozioni.Name = "gView_adozioni"
        '
        'ToolTipController_Adozioni
        '
        Me.ToolTipController_Adozioni.AllowHtmlText = True
        Me.ToolTipController_Adozioni.AutoPopDelay = 15000
        Me.ToolTipController_Adozioni.CloseOnClick = DevExpress.Utils.DefaultBoolean.[True]
        Me.ToolTipController_Adozioni.ToolTipType = DevExpress.Utils.ToolTipType.Flyout
        '
        'frm_Adozioni_Sostituzioni
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1197, 557)
        Me.ControlBox = False
        Me.Controls.Add(Me.splitContainer1)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.separatorControl1)
        Me.Controls.Add(Me.label_TITOLO)
        Me.Controls.Add(Me.uToolbar)
        Me.IconOptions.SvgImage = CType(resources.GetObject("frm_Adozioni_Sostituzioni.IconOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.Name = "frm_Adozioni_Sostituzioni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DETTAGLIO SOSTITIZIONI"
        CType(Me.separatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitContainer1.Panel1.ResumeLayout(False)
        Me.splitContainer1.Panel2.ResumeLayout(False)
        CType(Me.splitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitContainer1.ResumeLayout(False)
        CType(Me.grGrid_MappaScuolaOriginale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gView_MappaScuola_Originale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grGrid_MappaScuola, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gView_MappaScuola, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grGrid_Adozioni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gView_adozioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents uToolbar As UcToolBarSalvaEsci
    Private WithEvents label_TITOLO As DevExpress.XtraEditors.LabelControl
    Private WithEvents separatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Private WithEvents splitContainer1 As System.Windows.Forms.SplitContainer
    Private WithEvents label_TitoloMappaScuola As DevExpress.XtraEditors.LabelControl
    Private WithEvents grGrid_MappaScuola As DevExpress.XtraGrid.GridControl
    Private WithEvents gView_MappaScuola As DevExpress.XtraGrid.Views.Grid.GridView
    Private WithEvents label_titoloAdozioni As DevExpress.XtraEditors.LabelControl
    Private WithEvents grGrid_Adozioni As DevExpress.XtraGrid.GridControl
    Private WithEvents gView_adozioni As DevExpress.XtraGrid.Views.Grid.GridView
    Private WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Private WithEvents grGrid_MappaScuolaOriginale As DevExpress.XtraGrid.GridControl
    Private WithEvents gView_MappaScuola_Originale As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ToolTipController_Adozioni As DevExpress.Utils.ToolTipController
End Class
