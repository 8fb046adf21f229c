<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmSoci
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.grpDettaglio = New DevExpress.XtraEditors.GroupControl()
        Me.btnAgenzie = New System.Windows.Forms.Button()
        Me.dtDataNascita = New DevExpress.XtraEditors.DateEdit()
        Me.txtSesso = New DevExpress.XtraEditors.TextEdit()
        Me.txtCaricaNazionale = New DevExpress.XtraEditors.TextEdit()
        Me.txtCaricaSezione = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtNome = New DevExpress.XtraEditors.TextEdit()
        Me.txtSezione = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCodFiscale = New DevExpress.XtraEditors.TextEdit()
        Me.txtIdSocio = New DevExpress.XtraEditors.TextEdit()
        Me.txtRegione = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPr = New DevExpress.XtraEditors.TextEdit()
        Me.txtComune = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCognome = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtNumTessera = New DevExpress.XtraEditors.TextEdit()
        Me.grpGriglia = New DevExpress.XtraEditors.GroupControl()
        Me.gridVista = New DevExpress.XtraGrid.GridControl()
        Me.grdVista = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.id = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Cognome = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Nome = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grpFiltro = New System.Windows.Forms.GroupBox()
        Me.btnNuovaRicerca = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFiltraSezione = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtFiltraPr = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnFiltra = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        CType(Me.grpDettaglio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDettaglio.SuspendLayout()
        CType(Me.dtDataNascita.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDataNascita.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSesso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaricaNazionale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaricaSezione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNome.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSezione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodFiscale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIdSocio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRegione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComune.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCognome.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumTessera.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpGriglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGriglia.SuspendLayout()
        CType(Me.gridVista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVista, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFiltro.SuspendLayout()
        CType(Me.txtFiltraSezione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFiltraPr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpDettaglio
        '
        Me.grpDettaglio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDettaglio.Controls.Add(Me.btnAgenzie)
        Me.grpDettaglio.Controls.Add(Me.dtDataNascita)
        Me.grpDettaglio.Controls.Add(Me.txtSesso)
        Me.grpDettaglio.Controls.Add(Me.txtCaricaNazionale)
        Me.grpDettaglio.Controls.Add(Me.txtCaricaSezione)
        Me.grpDettaglio.Controls.Add(Me.LabelControl10)
        Me.grpDettaglio.Controls.Add(Me.LabelControl9)
        Me.grpDettaglio.Controls.Add(Me.LabelControl4)
        Me.grpDettaglio.Controls.Add(Me.LabelControl3)
        Me.grpDettaglio.Controls.Add(Me.LabelControl16)
        Me.grpDettaglio.Controls.Add(Me.txtNome)
        Me.grpDettaglio.Controls.Add(Me.txtSezione)
        Me.grpDettaglio.Controls.Add(Me.LabelControl14)
        Me.grpDettaglio.Controls.Add(Me.LabelControl12)
        Me.grpDettaglio.Controls.Add(Me.txtEmail)
        Me.grpDettaglio.Controls.Add(Me.LabelControl8)
        Me.grpDettaglio.Controls.Add(Me.txtCodFiscale)
        Me.grpDettaglio.Controls.Add(Me.txtIdSocio)
        Me.grpDettaglio.Controls.Add(Me.txtRegione)
        Me.grpDettaglio.Controls.Add(Me.LabelControl7)
        Me.grpDettaglio.Controls.Add(Me.txtPr)
        Me.grpDettaglio.Controls.Add(Me.txtComune)
        Me.grpDettaglio.Controls.Add(Me.LabelControl6)
        Me.grpDettaglio.Controls.Add(Me.LabelControl5)
        Me.grpDettaglio.Controls.Add(Me.txtCognome)
        Me.grpDettaglio.Controls.Add(Me.LabelControl2)
        Me.grpDettaglio.Controls.Add(Me.LabelControl1)
        Me.grpDettaglio.Controls.Add(Me.txtNumTessera)
        Me.grpDettaglio.Location = New System.Drawing.Point(556, 75)
        Me.grpDettaglio.Name = "grpDettaglio"
        Me.grpDettaglio.Size = New System.Drawing.Size(366, 510)
        Me.grpDettaglio.TabIndex = 1
        Me.grpDettaglio.Text = "Dettaglio Soci"
        '
        'btnAgenzie
        '
        Me.btnAgenzie.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAgenzie.Image = Global.ObtaFen.My.Resources.Resources.search_internet
        Me.btnAgenzie.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAgenzie.Location = New System.Drawing.Point(209, 465)
        Me.btnAgenzie.Name = "btnAgenzie"
        Me.btnAgenzie.Size = New System.Drawing.Size(150, 40)
        Me.btnAgenzie.TabIndex = 32
        Me.btnAgenzie.Text = "Visualizza Agenzie"
        Me.btnAgenzie.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAgenzie.UseVisualStyleBackColor = True
        '
        'dtDataNascita
        '
        Me.dtDataNascita.EditValue = Nothing
        Me.dtDataNascita.Location = New System.Drawing.Point(259, 150)
        Me.dtDataNascita.Name = "dtDataNascita"
        Me.dtDataNascita.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.dtDataNascita.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDataNascita.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDataNascita.Properties.CalendarTimeProperties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F4)
        Me.dtDataNascita.Properties.CalendarTimeProperties.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.[Default]
        Me.dtDataNascita.Properties.ReadOnly = True
        Me.dtDataNascita.Size = New System.Drawing.Size(100, 20)
        Me.dtDataNascita.TabIndex = 7
        '
        'txtSesso
        '
        Me.txtSesso.EnterMoveNextControl = True
        Me.txtSesso.Location = New System.Drawing.Point(209, 150)
        Me.txtSesso.Name = "txtSesso"
        Me.txtSesso.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtSesso.Properties.MaxLength = 1
        Me.txtSesso.Properties.ReadOnly = True
        Me.txtSesso.Size = New System.Drawing.Size(44, 20)
        Me.txtSesso.TabIndex = 6
        '
        'txtCaricaNazionale
        '
        Me.txtCaricaNazionale.EnterMoveNextControl = True
        Me.txtCaricaNazionale.Location = New System.Drawing.Point(4, 377)
        Me.txtCaricaNazionale.Name = "txtCaricaNazionale"
        Me.txtCaricaNazionale.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCaricaNazionale.Properties.Appearance.Options.UseBackColor = True
        Me.txtCaricaNazionale.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtCaricaNazionale.Properties.MaxLength = 50
        Me.txtCaricaNazionale.Properties.ReadOnly = True
        Me.txtCaricaNazionale.Size = New System.Drawing.Size(355, 20)
        Me.txtCaricaNazionale.TabIndex = 13
        '
        'txtCaricaSezione
        '
        Me.txtCaricaSezione.EnterMoveNextControl = True
        Me.txtCaricaSezione.Location = New System.Drawing.Point(4, 336)
        Me.txtCaricaSezione.Name = "txtCaricaSezione"
        Me.txtCaricaSezione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCaricaSezione.Properties.Appearance.Options.UseBackColor = True
        Me.txtCaricaSezione.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtCaricaSezione.Properties.MaxLength = 50
        Me.txtCaricaSezione.Properties.ReadOnly = True
        Me.txtCaricaSezione.Size = New System.Drawing.Size(355, 20)
        Me.txtCaricaSezione.TabIndex = 12
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(7, 360)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl10.TabIndex = 31
        Me.LabelControl10.Text = "Carica Nazionale"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(4, 317)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl9.TabIndex = 30
        Me.LabelControl9.Text = "Carica In Sezione"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(269, 134)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl4.TabIndex = 29
        Me.LabelControl4.Text = "Data Nascita"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(214, 134)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl3.TabIndex = 28
        Me.LabelControl3.Text = "Sesso"
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(5, 94)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl16.TabIndex = 27
        Me.LabelControl16.Text = "Nome"
        '
        'txtNome
        '
        Me.txtNome.EnterMoveNextControl = True
        Me.txtNome.Location = New System.Drawing.Point(5, 109)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtNome.Properties.MaxLength = 50
        Me.txtNome.Properties.ReadOnly = True
        Me.txtNome.Size = New System.Drawing.Size(354, 20)
        Me.txtNome.TabIndex = 2
        '
        'txtSezione
        '
        Me.txtSezione.EnterMoveNextControl = True
        Me.txtSezione.Location = New System.Drawing.Point(5, 261)
        Me.txtSezione.Name = "txtSezione"
        Me.txtSezione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSezione.Properties.Appearance.Options.UseBackColor = True
        Me.txtSezione.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtSezione.Properties.MaxLength = 50
        Me.txtSezione.Properties.ReadOnly = True
        Me.txtSezione.Size = New System.Drawing.Size(307, 20)
        Me.txtSezione.TabIndex = 4
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(5, 245)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(119, 13)
        Me.LabelControl14.TabIndex = 14
        Me.LabelControl14.Text = "Sezione di Appartenenza"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(6, 282)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl12.TabIndex = 23
        Me.LabelControl12.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.EditValue = ""
        Me.txtEmail.EnterMoveNextControl = True
        Me.txtEmail.Location = New System.Drawing.Point(5, 297)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtEmail.Properties.MaxLength = 50
        Me.txtEmail.Properties.ReadOnly = True
        Me.txtEmail.Size = New System.Drawing.Size(354, 20)
        Me.txtEmail.TabIndex = 11
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(5, 134)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl8.TabIndex = 19
        Me.LabelControl8.Text = "Codice Fiscale"
        '
        'txtCodFiscale
        '
        Me.txtCodFiscale.EnterMoveNextControl = True
        Me.txtCodFiscale.Location = New System.Drawing.Point(5, 150)
        Me.txtCodFiscale.Name = "txtCodFiscale"
        Me.txtCodFiscale.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtCodFiscale.Properties.MaxLength = 16
        Me.txtCodFiscale.Properties.ReadOnly = True
        Me.txtCodFiscale.Size = New System.Drawing.Size(193, 20)
        Me.txtCodFiscale.TabIndex = 5
        '
        'txtIdSocio
        '
        Me.txtIdSocio.EnterMoveNextControl = True
        Me.txtIdSocio.Location = New System.Drawing.Point(286, 36)
        Me.txtIdSocio.Name = "txtIdSocio"
        Me.txtIdSocio.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtIdSocio.Properties.Mask.BeepOnError = True
        Me.txtIdSocio.Properties.Mask.EditMask = "\d+"
        Me.txtIdSocio.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtIdSocio.Properties.MaxLength = 6
        Me.txtIdSocio.Properties.ReadOnly = True
        Me.txtIdSocio.Size = New System.Drawing.Size(73, 20)
        Me.txtIdSocio.TabIndex = 3
        Me.txtIdSocio.Visible = False
        '
        'txtRegione
        '
        Me.txtRegione.EnterMoveNextControl = True
        Me.txtRegione.Location = New System.Drawing.Point(5, 224)
        Me.txtRegione.Name = "txtRegione"
        Me.txtRegione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtRegione.Properties.Appearance.Options.UseBackColor = True
        Me.txtRegione.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtRegione.Properties.MaxLength = 50
        Me.txtRegione.Properties.ReadOnly = True
        Me.txtRegione.Size = New System.Drawing.Size(354, 20)
        Me.txtRegione.TabIndex = 10
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(5, 208)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl7.TabIndex = 18
        Me.LabelControl7.Text = "Regione"
        '
        'txtPr
        '
        Me.txtPr.EnterMoveNextControl = True
        Me.txtPr.Location = New System.Drawing.Point(314, 187)
        Me.txtPr.Name = "txtPr"
        Me.txtPr.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPr.Properties.Appearance.Options.UseBackColor = True
        Me.txtPr.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtPr.Properties.MaxLength = 50
        Me.txtPr.Properties.ReadOnly = True
        Me.txtPr.Size = New System.Drawing.Size(45, 20)
        Me.txtPr.TabIndex = 9
        '
        'txtComune
        '
        Me.txtComune.EnterMoveNextControl = True
        Me.txtComune.Location = New System.Drawing.Point(5, 187)
        Me.txtComune.Name = "txtComune"
        Me.txtComune.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtComune.Properties.Appearance.Options.UseBackColor = True
        Me.txtComune.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtComune.Properties.MaxLength = 50
        Me.txtComune.Properties.ReadOnly = True
        Me.txtComune.Size = New System.Drawing.Size(302, 20)
        Me.txtComune.TabIndex = 8
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(316, 171)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl6.TabIndex = 17
        Me.LabelControl6.Text = "Provincia"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(5, 171)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl5.TabIndex = 16
        Me.LabelControl5.Text = "Località Nascita"
        '
        'txtCognome
        '
        Me.txtCognome.EnterMoveNextControl = True
        Me.txtCognome.Location = New System.Drawing.Point(5, 73)
        Me.txtCognome.Name = "txtCognome"
        Me.txtCognome.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtCognome.Properties.MaxLength = 50
        Me.txtCognome.Properties.ReadOnly = True
        Me.txtCognome.Size = New System.Drawing.Size(354, 20)
        Me.txtCognome.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 58)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl2.TabIndex = 12
        Me.LabelControl2.Text = "Cognome"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 21)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl1.TabIndex = 11
        Me.LabelControl1.Text = "N°Tessera"
        '
        'txtNumTessera
        '
        Me.txtNumTessera.EnterMoveNextControl = True
        Me.txtNumTessera.Location = New System.Drawing.Point(5, 36)
        Me.txtNumTessera.Name = "txtNumTessera"
        Me.txtNumTessera.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtNumTessera.Properties.Appearance.Options.UseFont = True
        Me.txtNumTessera.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtNumTessera.Properties.Mask.BeepOnError = True
        Me.txtNumTessera.Properties.Mask.EditMask = "\d+"
        Me.txtNumTessera.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtNumTessera.Properties.MaxLength = 6
        Me.txtNumTessera.Properties.ReadOnly = True
        Me.txtNumTessera.Size = New System.Drawing.Size(101, 20)
        Me.txtNumTessera.TabIndex = 0
        '
        'grpGriglia
        '
        Me.grpGriglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGriglia.Controls.Add(Me.gridVista)
        Me.grpGriglia.Location = New System.Drawing.Point(12, 75)
        Me.grpGriglia.Name = "grpGriglia"
        Me.grpGriglia.Size = New System.Drawing.Size(538, 512)
        Me.grpGriglia.TabIndex = 2
        Me.grpGriglia.Text = "Elenco Anagrafica Soci"
        '
        'gridVista
        '
        Me.gridVista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridVista.Location = New System.Drawing.Point(2, 21)
        Me.gridVista.MainView = Me.grdVista
        Me.gridVista.Name = "gridVista"
        Me.gridVista.Size = New System.Drawing.Size(534, 489)
        Me.gridVista.TabIndex = 56
        Me.gridVista.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdVista})
        '
        'grdVista
        '
        Me.grdVista.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdVista.Appearance.FocusedRow.Options.UseBackColor = True
        Me.grdVista.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.id, Me.Cognome, Me.Nome})
        Me.grdVista.GridControl = Me.gridVista
        Me.grdVista.GroupPanelText = "Trascinare colonna per eseguire raggruppamento"
        Me.grdVista.Name = "grdVista"
        Me.grdVista.OptionsBehavior.Editable = False
        Me.grdVista.OptionsView.EnableAppearanceEvenRow = True
        Me.grdVista.OptionsView.EnableAppearanceOddRow = True
        Me.grdVista.OptionsView.ShowAutoFilterRow = True
        Me.grdVista.OptionsView.ShowGroupPanel = False
        '
        'id
        '
        Me.id.Caption = "id"
        Me.id.FieldName = "idSocio"
        Me.id.Name = "id"
        '
        'Cognome
        '
        Me.Cognome.FieldName = "Cognome"
        Me.Cognome.Name = "Cognome"
        Me.Cognome.Visible = True
        Me.Cognome.VisibleIndex = 0
        '
        'Nome
        '
        Me.Nome.FieldName = "Nome"
        Me.Nome.Name = "Nome"
        Me.Nome.Visible = True
        Me.Nome.VisibleIndex = 1
        '
        'grpFiltro
        '
        Me.grpFiltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFiltro.Controls.Add(Me.btnNuovaRicerca)
        Me.grpFiltro.Controls.Add(Me.Label3)
        Me.grpFiltro.Controls.Add(Me.Label2)
        Me.grpFiltro.Controls.Add(Me.txtFiltraSezione)
        Me.grpFiltro.Controls.Add(Me.txtFiltraPr)
        Me.grpFiltro.Controls.Add(Me.btnFiltra)
        Me.grpFiltro.Controls.Add(Me.btnEsci)
        Me.grpFiltro.Location = New System.Drawing.Point(12, 4)
        Me.grpFiltro.Name = "grpFiltro"
        Me.grpFiltro.Size = New System.Drawing.Size(913, 66)
        Me.grpFiltro.TabIndex = 8
        Me.grpFiltro.TabStop = False
        '
        'btnNuovaRicerca
        '
        Me.btnNuovaRicerca.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnNuovaRicerca.Image = Global.ObtaFen.My.Resources.Resources._new
        Me.btnNuovaRicerca.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovaRicerca.Location = New System.Drawing.Point(648, 34)
        Me.btnNuovaRicerca.Name = "btnNuovaRicerca"
        Me.btnNuovaRicerca.Size = New System.Drawing.Size(110, 25)
        Me.btnNuovaRicerca.TabIndex = 61
        Me.btnNuovaRicerca.Text = "Nuova Ricerca"
        Me.btnNuovaRicerca.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovaRicerca.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label3.Location = New System.Drawing.Point(6, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 17)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "Sezione"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label2.Location = New System.Drawing.Point(352, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 17)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "Provincia"
        '
        'txtFiltraSezione
        '
        Me.txtFiltraSezione.EnterMoveNextControl = True
        Me.txtFiltraSezione.Location = New System.Drawing.Point(7, 35)
        Me.txtFiltraSezione.Name = "txtFiltraSezione"
        Me.txtFiltraSezione.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtFiltraSezione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtFiltraSezione.Properties.Appearance.Options.UseBackColor = True
        Me.txtFiltraSezione.Properties.Appearance.Options.UseFont = True
        Me.txtFiltraSezione.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Global.ObtaFen.My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.txtFiltraSezione.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtFiltraSezione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFiltraSezione.Size = New System.Drawing.Size(341, 22)
        Me.txtFiltraSezione.TabIndex = 51
        '
        'txtFiltraPr
        '
        Me.txtFiltraPr.EnterMoveNextControl = True
        Me.txtFiltraPr.Location = New System.Drawing.Point(355, 35)
        Me.txtFiltraPr.Name = "txtFiltraPr"
        Me.txtFiltraPr.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtFiltraPr.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtFiltraPr.Properties.Appearance.Options.UseBackColor = True
        Me.txtFiltraPr.Properties.Appearance.Options.UseFont = True
        Me.txtFiltraPr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Global.ObtaFen.My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.txtFiltraPr.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtFiltraPr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFiltraPr.Size = New System.Drawing.Size(287, 22)
        Me.txtFiltraPr.TabIndex = 49
        '
        'btnFiltra
        '
        Me.btnFiltra.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFiltra.Image = Global.ObtaFen.My.Resources.Resources.refresh16
        Me.btnFiltra.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFiltra.Location = New System.Drawing.Point(760, 34)
        Me.btnFiltra.Name = "btnFiltra"
        Me.btnFiltra.Size = New System.Drawing.Size(91, 25)
        Me.btnFiltra.TabIndex = 48
        Me.btnFiltra.Text = "Filtra Soci"
        Me.btnFiltra.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFiltra.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = Global.ObtaFen.My.Resources.Resources.exit16
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(854, 34)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(56, 25)
        Me.btnEsci.TabIndex = 47
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'XfrmSoci
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(930, 599)
        Me.Controls.Add(Me.grpFiltro)
        Me.Controls.Add(Me.grpGriglia)
        Me.Controls.Add(Me.grpDettaglio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "XfrmSoci"
        Me.Text = "Anagrafica Soci"
        CType(Me.grpDettaglio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDettaglio.ResumeLayout(False)
        Me.grpDettaglio.PerformLayout()
        CType(Me.dtDataNascita.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDataNascita.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSesso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaricaNazionale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaricaSezione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNome.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSezione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodFiscale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIdSocio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRegione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComune.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCognome.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumTessera.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpGriglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGriglia.ResumeLayout(False)
        CType(Me.gridVista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVista, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFiltro.ResumeLayout(False)
        Me.grpFiltro.PerformLayout()
        CType(Me.txtFiltraSezione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFiltraPr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpDettaglio As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtCaricaNazionale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCaricaSezione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNome As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSezione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCodFiscale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtIdSocio As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRegione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPr As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtComune As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCognome As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNumTessera As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSesso As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtDataNascita As DevExpress.XtraEditors.DateEdit
    Friend WithEvents grpGriglia As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridVista As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdVista As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents id As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Cognome As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Nome As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grpFiltro As System.Windows.Forms.GroupBox
    Friend WithEvents btnNuovaRicerca As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFiltraSezione As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtFiltraPr As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnFiltra As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents btnAgenzie As System.Windows.Forms.Button

End Class
