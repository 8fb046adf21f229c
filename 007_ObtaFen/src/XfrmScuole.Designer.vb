<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmScuole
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XfrmScuole))
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.TotAdo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grpDettaglio = New DevExpress.XtraEditors.GroupControl()
        Me.btnSubAgente = New System.Windows.Forms.Button()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.txtExCodice = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCodSede = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTotAdo = New DevExpress.XtraEditors.TextEdit()
        Me.btnScuole = New System.Windows.Forms.Button()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDescTipoScuola = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFrazione = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFax = New DevExpress.XtraEditors.TextEdit()
        Me.txtTel2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtTel1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtRegione = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPr = New DevExpress.XtraEditors.TextEdit()
        Me.txtComune = New DevExpress.XtraEditors.TextEdit()
        Me.txtCap = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtIndirizzo = New DevExpress.XtraEditors.TextEdit()
        Me.txtDenominazione = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMeccanografico = New DevExpress.XtraEditors.TextEdit()
        Me.txtSito = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.grpElencoScuola = New DevExpress.XtraEditors.GroupControl()
        Me.gridVista = New DevExpress.XtraGrid.GridControl()
        Me.grdVista = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CodScuola = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CodSede = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NomeScuola = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Comune = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Provincia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grpFiltro = New System.Windows.Forms.GroupBox()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.btnNuovaRicerca = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFiltraTipiScuola = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtFiltraComune = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtFiltraPr = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnFiltra = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.chkSoloAdottati = New System.Windows.Forms.CheckBox()
        CType(Me.grpDettaglio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDettaglio.SuspendLayout()
        CType(Me.txtExCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodSede.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotAdo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescTipoScuola.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFrazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTel2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTel1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRegione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComune.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDenominazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMeccanografico.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSito.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpElencoScuola, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpElencoScuola.SuspendLayout()
        CType(Me.gridVista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVista, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFiltro.SuspendLayout()
        CType(Me.txtFiltraTipiScuola.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFiltraComune.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFiltraPr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TotAdo
        '
        Me.TotAdo.Caption = "Tot.Ado"
        Me.TotAdo.FieldName = "TotAdo"
        Me.TotAdo.Name = "TotAdo"
        Me.TotAdo.Visible = True
        Me.TotAdo.VisibleIndex = 5
        Me.TotAdo.Width = 50
        '
        'grpDettaglio
        '
        Me.grpDettaglio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDettaglio.Controls.Add(Me.btnSubAgente)
        Me.grpDettaglio.Controls.Add(Me.LabelControl20)
        Me.grpDettaglio.Controls.Add(Me.txtExCodice)
        Me.grpDettaglio.Controls.Add(Me.LabelControl19)
        Me.grpDettaglio.Controls.Add(Me.txtCodSede)
        Me.grpDettaglio.Controls.Add(Me.LabelControl18)
        Me.grpDettaglio.Controls.Add(Me.LabelControl17)
        Me.grpDettaglio.Controls.Add(Me.LabelControl16)
        Me.grpDettaglio.Controls.Add(Me.txtTotAdo)
        Me.grpDettaglio.Controls.Add(Me.btnScuole)
        Me.grpDettaglio.Controls.Add(Me.LabelControl9)
        Me.grpDettaglio.Controls.Add(Me.LabelControl15)
        Me.grpDettaglio.Controls.Add(Me.txtDescTipoScuola)
        Me.grpDettaglio.Controls.Add(Me.LabelControl8)
        Me.grpDettaglio.Controls.Add(Me.txtFrazione)
        Me.grpDettaglio.Controls.Add(Me.LabelControl14)
        Me.grpDettaglio.Controls.Add(Me.txtEmail)
        Me.grpDettaglio.Controls.Add(Me.LabelControl13)
        Me.grpDettaglio.Controls.Add(Me.LabelControl11)
        Me.grpDettaglio.Controls.Add(Me.LabelControl10)
        Me.grpDettaglio.Controls.Add(Me.txtFax)
        Me.grpDettaglio.Controls.Add(Me.txtTel2)
        Me.grpDettaglio.Controls.Add(Me.txtTel1)
        Me.grpDettaglio.Controls.Add(Me.txtRegione)
        Me.grpDettaglio.Controls.Add(Me.LabelControl7)
        Me.grpDettaglio.Controls.Add(Me.txtPr)
        Me.grpDettaglio.Controls.Add(Me.txtComune)
        Me.grpDettaglio.Controls.Add(Me.txtCap)
        Me.grpDettaglio.Controls.Add(Me.LabelControl6)
        Me.grpDettaglio.Controls.Add(Me.LabelControl5)
        Me.grpDettaglio.Controls.Add(Me.LabelControl3)
        Me.grpDettaglio.Controls.Add(Me.txtIndirizzo)
        Me.grpDettaglio.Controls.Add(Me.txtDenominazione)
        Me.grpDettaglio.Controls.Add(Me.LabelControl2)
        Me.grpDettaglio.Controls.Add(Me.LabelControl1)
        Me.grpDettaglio.Controls.Add(Me.txtMeccanografico)
        Me.grpDettaglio.Controls.Add(Me.txtSito)
        Me.grpDettaglio.Location = New System.Drawing.Point(576, 106)
        Me.grpDettaglio.Name = "grpDettaglio"
        Me.grpDettaglio.Size = New System.Drawing.Size(445, 503)
        Me.grpDettaglio.TabIndex = 3
        Me.grpDettaglio.Text = "Anagrafica Scuole"
        '
        'btnSubAgente
        '
        Me.btnSubAgente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSubAgente.Image = CType(resources.GetObject("btnSubAgente.Image"), System.Drawing.Image)
        Me.btnSubAgente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSubAgente.Location = New System.Drawing.Point(5, 464)
        Me.btnSubAgente.Name = "btnSubAgente"
        Me.btnSubAgente.Size = New System.Drawing.Size(150, 34)
        Me.btnSubAgente.TabIndex = 39
        Me.btnSubAgente.Text = "Visualizza sub-Agente"
        Me.btnSubAgente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSubAgente.UseVisualStyleBackColor = True
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(121, 28)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl20.TabIndex = 38
        Me.LabelControl20.Text = "Ex Codice"
        '
        'txtExCodice
        '
        Me.txtExCodice.EnterMoveNextControl = True
        Me.txtExCodice.Location = New System.Drawing.Point(121, 43)
        Me.txtExCodice.Name = "txtExCodice"
        Me.txtExCodice.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtExCodice.Properties.MaxLength = 10
        Me.txtExCodice.Properties.ReadOnly = True
        Me.txtExCodice.Size = New System.Drawing.Size(110, 20)
        Me.txtExCodice.TabIndex = 37
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(241, 28)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl19.TabIndex = 36
        Me.LabelControl19.Text = "Codice Sede"
        '
        'txtCodSede
        '
        Me.txtCodSede.EnterMoveNextControl = True
        Me.txtCodSede.Location = New System.Drawing.Point(241, 43)
        Me.txtCodSede.Name = "txtCodSede"
        Me.txtCodSede.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtCodSede.Properties.MaxLength = 10
        Me.txtCodSede.Properties.ReadOnly = True
        Me.txtCodSede.Size = New System.Drawing.Size(110, 20)
        Me.txtCodSede.TabIndex = 35
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(5, 321)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl18.TabIndex = 34
        Me.LabelControl18.Text = "Sito"
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(3, 174)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(19, 13)
        Me.LabelControl17.TabIndex = 33
        Me.LabelControl17.Text = "Cap"
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(343, 24)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(92, 13)
        Me.LabelControl16.TabIndex = 32
        Me.LabelControl16.Text = "Conteggio Adozioni"
        '
        'txtTotAdo
        '
        Me.txtTotAdo.EnterMoveNextControl = True
        Me.txtTotAdo.Location = New System.Drawing.Point(357, 43)
        Me.txtTotAdo.Name = "txtTotAdo"
        Me.txtTotAdo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTotAdo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTotAdo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtTotAdo.Properties.MaxLength = 10
        Me.txtTotAdo.Properties.ReadOnly = True
        Me.txtTotAdo.Size = New System.Drawing.Size(64, 20)
        Me.txtTotAdo.TabIndex = 31
        '
        'btnScuole
        '
        Me.btnScuole.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnScuole.Image = CType(resources.GetObject("btnScuole.Image"), System.Drawing.Image)
        Me.btnScuole.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScuole.Location = New System.Drawing.Point(290, 464)
        Me.btnScuole.Name = "btnScuole"
        Me.btnScuole.Size = New System.Drawing.Size(150, 34)
        Me.btnScuole.TabIndex = 30
        Me.btnScuole.Text = "Visualizza Mappa"
        Me.btnScuole.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnScuole.UseVisualStyleBackColor = True
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(4, 248)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl9.TabIndex = 29
        Me.LabelControl9.Text = "Telefono"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(5, 285)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl15.TabIndex = 28
        Me.LabelControl15.Text = "Tipo Scuola"
        '
        'txtDescTipoScuola
        '
        Me.txtDescTipoScuola.EnterMoveNextControl = True
        Me.txtDescTipoScuola.Location = New System.Drawing.Point(5, 300)
        Me.txtDescTipoScuola.Name = "txtDescTipoScuola"
        Me.txtDescTipoScuola.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDescTipoScuola.Properties.Appearance.Options.UseBackColor = True
        Me.txtDescTipoScuola.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtDescTipoScuola.Properties.MaxLength = 50
        Me.txtDescTipoScuola.Properties.ReadOnly = True
        Me.txtDescTipoScuola.Size = New System.Drawing.Size(385, 20)
        Me.txtDescTipoScuola.TabIndex = 27
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(760, 39)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl8.TabIndex = 25
        Me.LabelControl8.Text = "Ex Codice"
        '
        'txtFrazione
        '
        Me.txtFrazione.EnterMoveNextControl = True
        Me.txtFrazione.Location = New System.Drawing.Point(3, 154)
        Me.txtFrazione.Name = "txtFrazione"
        Me.txtFrazione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFrazione.Properties.Appearance.Options.UseBackColor = True
        Me.txtFrazione.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtFrazione.Properties.MaxLength = 50
        Me.txtFrazione.Properties.ReadOnly = True
        Me.txtFrazione.Size = New System.Drawing.Size(310, 20)
        Me.txtFrazione.TabIndex = 3
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(3, 139)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl14.TabIndex = 14
        Me.LabelControl14.Text = "Frazione"
        '
        'txtEmail
        '
        Me.txtEmail.EnterMoveNextControl = True
        Me.txtEmail.Location = New System.Drawing.Point(5, 372)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtEmail.Properties.MaxLength = 50
        Me.txtEmail.Properties.ReadOnly = True
        Me.txtEmail.Size = New System.Drawing.Size(409, 20)
        Me.txtEmail.TabIndex = 14
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(5, 356)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl13.TabIndex = 24
        Me.LabelControl13.Text = "Email"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(297, 246)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl11.TabIndex = 22
        Me.LabelControl11.Text = "Fax"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(142, 248)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl10.TabIndex = 21
        Me.LabelControl10.Text = "Telefono"
        '
        'txtFax
        '
        Me.txtFax.EnterMoveNextControl = True
        Me.txtFax.Location = New System.Drawing.Point(297, 263)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtFax.Properties.Mask.BeepOnError = True
        Me.txtFax.Properties.MaxLength = 20
        Me.txtFax.Properties.ReadOnly = True
        Me.txtFax.Size = New System.Drawing.Size(141, 20)
        Me.txtFax.TabIndex = 12
        '
        'txtTel2
        '
        Me.txtTel2.EnterMoveNextControl = True
        Me.txtTel2.Location = New System.Drawing.Point(142, 263)
        Me.txtTel2.Name = "txtTel2"
        Me.txtTel2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtTel2.Properties.Mask.BeepOnError = True
        Me.txtTel2.Properties.MaxLength = 20
        Me.txtTel2.Properties.ReadOnly = True
        Me.txtTel2.Size = New System.Drawing.Size(149, 20)
        Me.txtTel2.TabIndex = 11
        '
        'txtTel1
        '
        Me.txtTel1.EditValue = ""
        Me.txtTel1.EnterMoveNextControl = True
        Me.txtTel1.Location = New System.Drawing.Point(3, 263)
        Me.txtTel1.Name = "txtTel1"
        Me.txtTel1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtTel1.Properties.Mask.BeepOnError = True
        Me.txtTel1.Properties.MaxLength = 20
        Me.txtTel1.Properties.ReadOnly = True
        Me.txtTel1.Size = New System.Drawing.Size(133, 20)
        Me.txtTel1.TabIndex = 10
        '
        'txtRegione
        '
        Me.txtRegione.EnterMoveNextControl = True
        Me.txtRegione.Location = New System.Drawing.Point(3, 225)
        Me.txtRegione.Name = "txtRegione"
        Me.txtRegione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtRegione.Properties.Appearance.Options.UseBackColor = True
        Me.txtRegione.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtRegione.Properties.MaxLength = 50
        Me.txtRegione.Properties.ReadOnly = True
        Me.txtRegione.Size = New System.Drawing.Size(334, 20)
        Me.txtRegione.TabIndex = 8
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(3, 211)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl7.TabIndex = 18
        Me.LabelControl7.Text = "Regione"
        '
        'txtPr
        '
        Me.txtPr.EnterMoveNextControl = True
        Me.txtPr.Location = New System.Drawing.Point(393, 190)
        Me.txtPr.Name = "txtPr"
        Me.txtPr.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPr.Properties.Appearance.Options.UseBackColor = True
        Me.txtPr.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtPr.Properties.MaxLength = 50
        Me.txtPr.Properties.ReadOnly = True
        Me.txtPr.Size = New System.Drawing.Size(45, 20)
        Me.txtPr.TabIndex = 7
        '
        'txtComune
        '
        Me.txtComune.EnterMoveNextControl = True
        Me.txtComune.Location = New System.Drawing.Point(83, 190)
        Me.txtComune.Name = "txtComune"
        Me.txtComune.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtComune.Properties.Appearance.Options.UseBackColor = True
        Me.txtComune.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtComune.Properties.MaxLength = 50
        Me.txtComune.Properties.ReadOnly = True
        Me.txtComune.Size = New System.Drawing.Size(307, 20)
        Me.txtComune.TabIndex = 6
        '
        'txtCap
        '
        Me.txtCap.EnterMoveNextControl = True
        Me.txtCap.Location = New System.Drawing.Point(3, 190)
        Me.txtCap.Name = "txtCap"
        Me.txtCap.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtCap.Properties.Mask.BeepOnError = True
        Me.txtCap.Properties.Mask.EditMask = "\d+"
        Me.txtCap.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtCap.Properties.MaxLength = 5
        Me.txtCap.Properties.ReadOnly = True
        Me.txtCap.Size = New System.Drawing.Size(73, 20)
        Me.txtCap.TabIndex = 5
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(395, 174)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl6.TabIndex = 17
        Me.LabelControl6.Text = "Provincia"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(83, 174)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl5.TabIndex = 16
        Me.LabelControl5.Text = "Località"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(3, 101)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl3.TabIndex = 15
        Me.LabelControl3.Text = "Indirizzo"
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.EnterMoveNextControl = True
        Me.txtIndirizzo.Location = New System.Drawing.Point(3, 117)
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtIndirizzo.Properties.MaxLength = 50
        Me.txtIndirizzo.Properties.ReadOnly = True
        Me.txtIndirizzo.Size = New System.Drawing.Size(430, 20)
        Me.txtIndirizzo.TabIndex = 4
        '
        'txtDenominazione
        '
        Me.txtDenominazione.EnterMoveNextControl = True
        Me.txtDenominazione.Location = New System.Drawing.Point(4, 80)
        Me.txtDenominazione.Name = "txtDenominazione"
        Me.txtDenominazione.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtDenominazione.Properties.MaxLength = 50
        Me.txtDenominazione.Properties.ReadOnly = True
        Me.txtDenominazione.Size = New System.Drawing.Size(429, 20)
        Me.txtDenominazione.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(3, 65)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(109, 13)
        Me.LabelControl2.TabIndex = 12
        Me.LabelControl2.Text = "Denominazione  Scuola"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(2, 28)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(110, 13)
        Me.LabelControl1.TabIndex = 11
        Me.LabelControl1.Text = "Codice Meccanografico"
        '
        'txtMeccanografico
        '
        Me.txtMeccanografico.EnterMoveNextControl = True
        Me.txtMeccanografico.Location = New System.Drawing.Point(4, 43)
        Me.txtMeccanografico.Name = "txtMeccanografico"
        Me.txtMeccanografico.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtMeccanografico.Properties.MaxLength = 10
        Me.txtMeccanografico.Properties.ReadOnly = True
        Me.txtMeccanografico.Size = New System.Drawing.Size(110, 20)
        Me.txtMeccanografico.TabIndex = 0
        '
        'txtSito
        '
        Me.txtSito.EditValue = ""
        Me.txtSito.Location = New System.Drawing.Point(5, 336)
        Me.txtSito.Name = "txtSito"
        Me.txtSito.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        CType(Me.txtSito.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).MaxLength = 50
        Me.txtSito.Properties.ReadOnly = True
        Me.txtSito.Size = New System.Drawing.Size(409, 20)
        Me.txtSito.TabIndex = 13
        '
        'grpElencoScuola
        '
        Me.grpElencoScuola.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpElencoScuola.Controls.Add(Me.gridVista)
        Me.grpElencoScuola.Location = New System.Drawing.Point(10, 108)
        Me.grpElencoScuola.Name = "grpElencoScuola"
        Me.grpElencoScuola.Size = New System.Drawing.Size(560, 503)
        Me.grpElencoScuola.TabIndex = 4
        Me.grpElencoScuola.Text = "Elenco Scuole"
        '
        'gridVista
        '
        Me.gridVista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridVista.Location = New System.Drawing.Point(2, 21)
        Me.gridVista.MainView = Me.grdVista
        Me.gridVista.Name = "gridVista"
        Me.gridVista.Size = New System.Drawing.Size(556, 480)
        Me.gridVista.TabIndex = 57
        Me.gridVista.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdVista})
        '
        'grdVista
        '
        Me.grdVista.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grdVista.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.grdVista.Appearance.FocusedRow.Options.UseBackColor = True
        Me.grdVista.Appearance.FocusedRow.Options.UseForeColor = True
        Me.grdVista.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grdVista.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.grdVista.Appearance.SelectedRow.Options.UseBackColor = True
        Me.grdVista.Appearance.SelectedRow.Options.UseForeColor = True
        Me.grdVista.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.CodScuola, Me.CodSede, Me.NomeScuola, Me.Comune, Me.Provincia, Me.TotAdo})
        StyleFormatCondition1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        StyleFormatCondition1.Appearance.ForeColor = System.Drawing.Color.Green
        StyleFormatCondition1.Appearance.Options.UseFont = True
        StyleFormatCondition1.Appearance.Options.UseForeColor = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Column = Me.TotAdo
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.NotEqual
        StyleFormatCondition1.Value1 = CType(0, Short)
        Me.grdVista.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition1})
        Me.grdVista.GridControl = Me.gridVista
        Me.grdVista.GroupPanelText = "Trascinare colonna per eseguire raggruppamento"
        Me.grdVista.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "CodISBN", Nothing, "{0:n0}")})
        Me.grdVista.Name = "grdVista"
        Me.grdVista.OptionsBehavior.Editable = False
        Me.grdVista.OptionsView.EnableAppearanceEvenRow = True
        Me.grdVista.OptionsView.EnableAppearanceOddRow = True
        Me.grdVista.OptionsView.ShowAutoFilterRow = True
        Me.grdVista.OptionsView.ShowFooter = True
        '
        'CodScuola
        '
        Me.CodScuola.Caption = "Codice"
        Me.CodScuola.FieldName = "CodScuola"
        Me.CodScuola.Name = "CodScuola"
        Me.CodScuola.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count)})
        Me.CodScuola.Visible = True
        Me.CodScuola.VisibleIndex = 0
        Me.CodScuola.Width = 89
        '
        'CodSede
        '
        Me.CodSede.Caption = "Cod.Sede"
        Me.CodSede.FieldName = "CodSede"
        Me.CodSede.Name = "CodSede"
        Me.CodSede.Visible = True
        Me.CodSede.VisibleIndex = 1
        Me.CodSede.Width = 89
        '
        'NomeScuola
        '
        Me.NomeScuola.Caption = "Nome Scuola"
        Me.NomeScuola.FieldName = "NomeScuola"
        Me.NomeScuola.Name = "NomeScuola"
        Me.NomeScuola.Visible = True
        Me.NomeScuola.VisibleIndex = 2
        Me.NomeScuola.Width = 200
        '
        'Comune
        '
        Me.Comune.Caption = "Comune"
        Me.Comune.FieldName = "Comune"
        Me.Comune.Name = "Comune"
        Me.Comune.Visible = True
        Me.Comune.VisibleIndex = 3
        Me.Comune.Width = 120
        '
        'Provincia
        '
        Me.Provincia.Caption = "Pr"
        Me.Provincia.FieldName = "Provincia"
        Me.Provincia.Name = "Provincia"
        Me.Provincia.Visible = True
        Me.Provincia.VisibleIndex = 4
        Me.Provincia.Width = 31
        '
        'grpFiltro
        '
        Me.grpFiltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFiltro.Controls.Add(Me.LabelControl21)
        Me.grpFiltro.Controls.Add(Me.btnNuovaRicerca)
        Me.grpFiltro.Controls.Add(Me.Label3)
        Me.grpFiltro.Controls.Add(Me.Label2)
        Me.grpFiltro.Controls.Add(Me.Label1)
        Me.grpFiltro.Controls.Add(Me.txtFiltraTipiScuola)
        Me.grpFiltro.Controls.Add(Me.txtFiltraComune)
        Me.grpFiltro.Controls.Add(Me.txtFiltraPr)
        Me.grpFiltro.Controls.Add(Me.btnFiltra)
        Me.grpFiltro.Controls.Add(Me.btnEsci)
        Me.grpFiltro.Controls.Add(Me.chkSoloAdottati)
        Me.grpFiltro.Location = New System.Drawing.Point(7, 5)
        Me.grpFiltro.Name = "grpFiltro"
        Me.grpFiltro.Size = New System.Drawing.Size(1014, 95)
        Me.grpFiltro.TabIndex = 7
        Me.grpFiltro.TabStop = False
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl21.Appearance.ForeColor = System.Drawing.Color.Green
        Me.LabelControl21.Location = New System.Drawing.Point(9, 73)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(842, 13)
        Me.LabelControl21.TabIndex = 62
        Me.LabelControl21.Text = "In verde scuole con adozioni. Calcolo Adozioni:  scuole Elem. && Medie conteggiat" & _
            "e solo classe Prime , scuole Superiori conteggiate classi Prime && Terze"
        '
        'btnNuovaRicerca
        '
        Me.btnNuovaRicerca.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnNuovaRicerca.Image = CType(resources.GetObject("btnNuovaRicerca.Image"), System.Drawing.Image)
        Me.btnNuovaRicerca.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovaRicerca.Location = New System.Drawing.Point(878, 11)
        Me.btnNuovaRicerca.Name = "btnNuovaRicerca"
        Me.btnNuovaRicerca.Size = New System.Drawing.Size(130, 25)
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
        Me.Label3.Size = New System.Drawing.Size(72, 17)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "Tipi Scuola"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label2.Location = New System.Drawing.Point(271, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 17)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "Provincia"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label1.Location = New System.Drawing.Point(519, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 17)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Comune"
        '
        'txtFiltraTipiScuola
        '
        Me.txtFiltraTipiScuola.EnterMoveNextControl = True
        Me.txtFiltraTipiScuola.Location = New System.Drawing.Point(7, 35)
        Me.txtFiltraTipiScuola.Name = "txtFiltraTipiScuola"
        Me.txtFiltraTipiScuola.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtFiltraTipiScuola.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtFiltraTipiScuola.Properties.Appearance.Options.UseBackColor = True
        Me.txtFiltraTipiScuola.Properties.Appearance.Options.UseFont = True
        Me.txtFiltraTipiScuola.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("txtFiltraTipiScuola.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.txtFiltraTipiScuola.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtFiltraTipiScuola.Properties.ReadOnly = True
        Me.txtFiltraTipiScuola.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFiltraTipiScuola.Size = New System.Drawing.Size(258, 22)
        Me.txtFiltraTipiScuola.TabIndex = 51
        '
        'txtFiltraComune
        '
        Me.txtFiltraComune.EnterMoveNextControl = True
        Me.txtFiltraComune.Location = New System.Drawing.Point(519, 35)
        Me.txtFiltraComune.Name = "txtFiltraComune"
        Me.txtFiltraComune.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtFiltraComune.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtFiltraComune.Properties.Appearance.Options.UseBackColor = True
        Me.txtFiltraComune.Properties.Appearance.Options.UseFont = True
        Me.txtFiltraComune.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("txtFiltraComune.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.txtFiltraComune.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtFiltraComune.Properties.ReadOnly = True
        Me.txtFiltraComune.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFiltraComune.Size = New System.Drawing.Size(327, 22)
        Me.txtFiltraComune.TabIndex = 50
        '
        'txtFiltraPr
        '
        Me.txtFiltraPr.EnterMoveNextControl = True
        Me.txtFiltraPr.Location = New System.Drawing.Point(271, 35)
        Me.txtFiltraPr.Name = "txtFiltraPr"
        Me.txtFiltraPr.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtFiltraPr.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtFiltraPr.Properties.Appearance.Options.UseBackColor = True
        Me.txtFiltraPr.Properties.Appearance.Options.UseFont = True
        Me.txtFiltraPr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("txtFiltraPr.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.txtFiltraPr.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtFiltraPr.Properties.ReadOnly = True
        Me.txtFiltraPr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFiltraPr.Size = New System.Drawing.Size(244, 22)
        Me.txtFiltraPr.TabIndex = 49
        '
        'btnFiltra
        '
        Me.btnFiltra.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFiltra.Image = CType(resources.GetObject("btnFiltra.Image"), System.Drawing.Image)
        Me.btnFiltra.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFiltra.Location = New System.Drawing.Point(879, 39)
        Me.btnFiltra.Name = "btnFiltra"
        Me.btnFiltra.Size = New System.Drawing.Size(130, 25)
        Me.btnFiltra.TabIndex = 48
        Me.btnFiltra.Text = "Filtra Scuole"
        Me.btnFiltra.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFiltra.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = CType(resources.GetObject("btnEsci.Image"), System.Drawing.Image)
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(879, 67)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(130, 25)
        Me.btnEsci.TabIndex = 47
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'chkSoloAdottati
        '
        Me.chkSoloAdottati.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSoloAdottati.Location = New System.Drawing.Point(726, 70)
        Me.chkSoloAdottati.Name = "chkSoloAdottati"
        Me.chkSoloAdottati.Size = New System.Drawing.Size(120, 18)
        Me.chkSoloAdottati.TabIndex = 46
        Me.chkSoloAdottati.Text = "Solo con Adozioni"
        Me.chkSoloAdottati.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chkSoloAdottati.UseVisualStyleBackColor = True
        '
        'XfrmScuole
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1026, 618)
        Me.Controls.Add(Me.grpFiltro)
        Me.Controls.Add(Me.grpElencoScuola)
        Me.Controls.Add(Me.grpDettaglio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "XfrmScuole"
        Me.Text = "Anagrafica Scuole"
        CType(Me.grpDettaglio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDettaglio.ResumeLayout(False)
        Me.grpDettaglio.PerformLayout()
        CType(Me.txtExCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodSede.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotAdo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescTipoScuola.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFrazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTel2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTel1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRegione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComune.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDenominazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMeccanografico.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSito.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpElencoScuola, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpElencoScuola.ResumeLayout(False)
        CType(Me.gridVista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVista, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFiltro.ResumeLayout(False)
        Me.grpFiltro.PerformLayout()
        CType(Me.txtFiltraTipiScuola.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFiltraComune.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFiltraPr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpDettaglio As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtFrazione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTel2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTel1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRegione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPr As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtComune As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtIndirizzo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDenominazione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMeccanografico As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDescTipoScuola As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnScuole As System.Windows.Forms.Button
    Friend WithEvents grpElencoScuola As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridVista As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdVista As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CodScuola As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Comune As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Provincia As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TotAdo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grpFiltro As System.Windows.Forms.GroupBox
    Friend WithEvents btnFiltra As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents chkSoloAdottati As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFiltraTipiScuola As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtFiltraComune As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtFiltraPr As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnNuovaRicerca As System.Windows.Forms.Button
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTotAdo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSito As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents CodSede As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NomeScuola As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCodSede As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtExCodice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSubAgente As System.Windows.Forms.Button
End Class
