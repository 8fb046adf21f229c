<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Adozioni_ClassiCanc
    Inherits DevExpress.XtraEditors.XtraForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Adozioni_ClassiCanc))
        Me.uToolbar = New CALRIRIA.ObtaFen.UcToolBarSalvaEsci()
        Me.label_TITOLO = New DevExpress.XtraEditors.LabelControl()
        Me.separatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.ToolTipController_Adozioni = New DevExpress.Utils.ToolTipController(Me.components)
        Me.grGrid_MappaClassiCanci = New DevExpress.XtraGrid.GridControl()
        Me.gView_MappaClassiCanci = New DevExpress.XtraGrid.Views.Grid.GridView()
        CType(Me.separatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grGrid_MappaClassiCanci, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gView_MappaClassiCanci, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uToolbar
        '
        Me.uToolbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uToolbar.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.uToolbar.Location = New System.Drawing.Point(682, 0)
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
        Me.label_TITOLO.Appearance.TextOptions.HotkeyPrefix = DevExpress.Utils.HKeyPrefix.Show
        Me.label_TITOLO.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.label_TITOLO.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.label_TITOLO.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.label_TITOLO.Location = New System.Drawing.Point(9, 0)
        Me.label_TITOLO.Name = "label_TITOLO"
        Me.label_TITOLO.Padding = New System.Windows.Forms.Padding(2)
        Me.label_TITOLO.Size = New System.Drawing.Size(673, 44)
        Me.label_TITOLO.TabIndex = 8
        Me.label_TITOLO.Text = "CLASSI CANCELLATE"
        '
        'separatorControl1
        '
        Me.separatorControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.separatorControl1.BackColor = System.Drawing.Color.Transparent
        Me.separatorControl1.LineColor = System.Drawing.Color.RoyalBlue
        Me.separatorControl1.Location = New System.Drawing.Point(0, 50)
        Me.separatorControl1.Name = "separatorControl1"
        Me.separatorControl1.Size = New System.Drawing.Size(816, 23)
        Me.separatorControl1.TabIndex = 9
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 459)
        Me.Splitter1.TabIndex = 11
        Me.Splitter1.TabStop = False
        '
        'ToolTipController_Adozioni
        '
        Me.ToolTipController_Adozioni.AllowHtmlText = True
        Me.ToolTipController_Adozioni.AutoPopDelay = 15000
        Me.ToolTipController_Adozioni.CloseOnClick = DevExpress.Utils.DefaultBoolean.[True]
        Me.ToolTipController_Adozioni.ToolTipType = DevExpress.Utils.ToolTipType.Flyout
        '
        'grGrid_MappaClassiCanci
        '
        Me.grGrid_MappaClassiCanci.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grGrid_MappaClassiCanci.EmbeddedNavigator.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.grGrid_MappaClassiCanci.EmbeddedNavigator.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.8!, System.Drawing.FontStyle.Bold)
        Me.grGrid_MappaClassiCanci.EmbeddedNavigator.Appearance.Options.UseFont = True
        Me.grGrid_MappaClassiCanci.EmbeddedNavigator.Buttons.Append.Visible = False
        Me.grGrid_MappaClassiCanci.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.grGrid_MappaClassiCanci.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.grGrid_MappaClassiCanci.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.grGrid_MappaClassiCanci.EmbeddedNavigator.Buttons.First.Visible = False
        Me.grGrid_MappaClassiCanci.EmbeddedNavigator.Buttons.Remove.Visible = False
        Me.grGrid_MappaClassiCanci.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.grGrid_MappaClassiCanci.Location = New System.Drawing.Point(9, 67)
        Me.grGrid_MappaClassiCanci.MainView = Me.gView_MappaClassiCanci
        Me.grGrid_MappaClassiCanci.Name = "grGrid_MappaClassiCanci"
        Me.grGrid_MappaClassiCanci.Size = New System.Drawing.Size(796, 392)
        Me.grGrid_MappaClassiCanci.TabIndex = 12
        Me.grGrid_MappaClassiCanci.UseEmbeddedNavigator = True
        Me.grGrid_MappaClassiCanci.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gView_MappaClassiCanci})
        '
        'gView_MappaClassiCanci
        '
        Me.gView_MappaClassiCanci.DetailHeight = 372
        Me.gView_MappaClassiCanci.GridControl = Me.grGrid_MappaClassiCanci
        Me.gView_MappaClassiCanci.Name = "gView_MappaClassiCanci"
        '
        'frm_Adozioni_ClassiCanc
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(817, 459)
        Me.ControlBox = False
        Me.Controls.Add(Me.grGrid_MappaClassiCanci)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.separatorControl1)
        Me.Controls.Add(Me.label_TITOLO)
        Me.Controls.Add(Me.uToolbar)
        Me.IconOptions.SvgImage = CType(resources.GetObject("frm_Adozioni_ClassiCanc.IconOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.Name = "frm_Adozioni_ClassiCanc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DETTAGLIO SOSTITIZIONI - CLASSI CANCELLATE"
        CType(Me.separatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grGrid_MappaClassiCanci, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gView_MappaClassiCanci, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents uToolbar As UcToolBarSalvaEsci
    Private WithEvents label_TITOLO As DevExpress.XtraEditors.LabelControl
    Private WithEvents separatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents Splitter1 As Splitter
    Friend WithEvents ToolTipController_Adozioni As DevExpress.Utils.ToolTipController
    Private WithEvents grGrid_MappaClassiCanci As DevExpress.XtraGrid.GridControl
    Private WithEvents gView_MappaClassiCanci As DevExpress.XtraGrid.Views.Grid.GridView
End Class
