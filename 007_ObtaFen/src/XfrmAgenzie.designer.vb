<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmAgenzie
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
    'Non modificarla all'interno dell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.grpDettaglio = New DevExpress.XtraEditors.GroupControl
        Me.btnSoci = New System.Windows.Forms.Button
        Me.btnMandati = New System.Windows.Forms.Button
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.txtSezione = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.txtSito = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.txtFax = New DevExpress.XtraEditors.TextEdit
        Me.txtTel2 = New DevExpress.XtraEditors.TextEdit
        Me.txtTel1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.txtPiva = New DevExpress.XtraEditors.TextEdit
        Me.txtIdAgenzia = New DevExpress.XtraEditors.TextEdit
        Me.txtRegione = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtPr = New DevExpress.XtraEditors.TextEdit
        Me.txtComune = New DevExpress.XtraEditors.TextEdit
        Me.txtCap = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtIndirizzo = New DevExpress.XtraEditors.TextEdit
        Me.txtRagSoc = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtCodiceAgenzia = New DevExpress.XtraEditors.TextEdit
        Me.grpFiltro = New System.Windows.Forms.GroupBox
        Me.btnNuovaRicerca = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFiltraSezione = New DevExpress.XtraEditors.ButtonEdit
        Me.txtFiltraPr = New DevExpress.XtraEditors.ButtonEdit
        Me.btnFiltra = New System.Windows.Forms.Button
        Me.btnEsci = New System.Windows.Forms.Button
        Me.grpGriglia = New DevExpress.XtraEditors.GroupControl
        Me.gridVista = New DevExpress.XtraGrid.GridControl
        Me.grdVista = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.id = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RagSoc = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Sezione = New DevExpress.XtraGrid.Columns.GridColumn
        CType(Me.grpDettaglio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDettaglio.SuspendLayout()
        CType(Me.txtSezione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSito.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTel2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTel1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPiva.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIdAgenzia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRegione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComune.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRagSoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodiceAgenzia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFiltro.SuspendLayout()
        CType(Me.txtFiltraSezione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFiltraPr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpGriglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGriglia.SuspendLayout()
        CType(Me.gridVista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVista, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpDettaglio
        '
        Me.grpDettaglio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDettaglio.Controls.Add(Me.btnSoci)
        Me.grpDettaglio.Controls.Add(Me.btnMandati)
        Me.grpDettaglio.Controls.Add(Me.LabelControl15)
        Me.grpDettaglio.Controls.Add(Me.txtSezione)
        Me.grpDettaglio.Controls.Add(Me.LabelControl14)
        Me.grpDettaglio.Controls.Add(Me.txtSito)
        Me.grpDettaglio.Controls.Add(Me.LabelControl13)
        Me.grpDettaglio.Controls.Add(Me.LabelControl12)
        Me.grpDettaglio.Controls.Add(Me.txtEmail)
        Me.grpDettaglio.Controls.Add(Me.LabelControl11)
        Me.grpDettaglio.Controls.Add(Me.LabelControl10)
        Me.grpDettaglio.Controls.Add(Me.txtFax)
        Me.grpDettaglio.Controls.Add(Me.txtTel2)
        Me.grpDettaglio.Controls.Add(Me.txtTel1)
        Me.grpDettaglio.Controls.Add(Me.LabelControl9)
        Me.grpDettaglio.Controls.Add(Me.LabelControl8)
        Me.grpDettaglio.Controls.Add(Me.txtPiva)
        Me.grpDettaglio.Controls.Add(Me.txtIdAgenzia)
        Me.grpDettaglio.Controls.Add(Me.txtRegione)
        Me.grpDettaglio.Controls.Add(Me.LabelControl7)
        Me.grpDettaglio.Controls.Add(Me.txtPr)
        Me.grpDettaglio.Controls.Add(Me.txtComune)
        Me.grpDettaglio.Controls.Add(Me.txtCap)
        Me.grpDettaglio.Controls.Add(Me.LabelControl6)
        Me.grpDettaglio.Controls.Add(Me.LabelControl5)
        Me.grpDettaglio.Controls.Add(Me.LabelControl4)
        Me.grpDettaglio.Controls.Add(Me.LabelControl3)
        Me.grpDettaglio.Controls.Add(Me.txtIndirizzo)
        Me.grpDettaglio.Controls.Add(Me.txtRagSoc)
        Me.grpDettaglio.Controls.Add(Me.LabelControl2)
        Me.grpDettaglio.Controls.Add(Me.LabelControl1)
        Me.grpDettaglio.Controls.Add(Me.txtCodiceAgenzia)
        Me.grpDettaglio.Location = New System.Drawing.Point(546, 72)
        Me.grpDettaglio.Name = "grpDettaglio"
        Me.grpDettaglio.Size = New System.Drawing.Size(561, 511)
        Me.grpDettaglio.TabIndex = 0
        Me.grpDettaglio.Text = "Anagrafica Agenzie"
        '
        'btnSoci
        '
        Me.btnSoci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSoci.Image = Global.ObtaFen.My.Resources.Resources.search_internet
        Me.btnSoci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSoci.Location = New System.Drawing.Point(250, 453)
        Me.btnSoci.Name = "btnSoci"
        Me.btnSoci.Size = New System.Drawing.Size(150, 34)
        Me.btnSoci.TabIndex = 25
        Me.btnSoci.Text = "Visualizza Soci"
        Me.btnSoci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSoci.UseVisualStyleBackColor = True
        '
        'btnMandati
        '
        Me.btnMandati.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMandati.Image = Global.ObtaFen.My.Resources.Resources.search_internet
        Me.btnMandati.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMandati.Location = New System.Drawing.Point(406, 453)
        Me.btnMandati.Name = "btnMandati"
        Me.btnMandati.Size = New System.Drawing.Size(150, 34)
        Me.btnMandati.TabIndex = 15
        Me.btnMandati.Text = "Visualizza Mandati"
        Me.btnMandati.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMandati.UseVisualStyleBackColor = True
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(483, 39)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl15.TabIndex = 13
        Me.LabelControl15.Text = "Id Agenzia"
        '
        'txtSezione
        '
        Me.txtSezione.EnterMoveNextControl = True
        Me.txtSezione.Location = New System.Drawing.Point(6, 93)
        Me.txtSezione.Name = "txtSezione"
        Me.txtSezione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSezione.Properties.Appearance.Options.UseBackColor = True
        Me.txtSezione.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtSezione.Properties.MaxLength = 50
        Me.txtSezione.Properties.ReadOnly = True
        Me.txtSezione.Size = New System.Drawing.Size(434, 20)
        Me.txtSezione.TabIndex = 3
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(6, 78)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(119, 13)
        Me.LabelControl14.TabIndex = 14
        Me.LabelControl14.Text = "Sezione di Appartenenza"
        '
        'txtSito
        '
        Me.txtSito.EnterMoveNextControl = True
        Me.txtSito.Location = New System.Drawing.Point(5, 325)
        Me.txtSito.Name = "txtSito"
        Me.txtSito.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtSito.Properties.MaxLength = 50
        Me.txtSito.Properties.ReadOnly = True
        Me.txtSito.Size = New System.Drawing.Size(409, 20)
        Me.txtSito.TabIndex = 14
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(5, 313)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl13.TabIndex = 24
        Me.LabelControl13.Text = "Sito"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(6, 271)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl12.TabIndex = 23
        Me.LabelControl12.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.EditValue = ""
        Me.txtEmail.EnterMoveNextControl = True
        Me.txtEmail.Location = New System.Drawing.Point(5, 286)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtEmail.Properties.MaxLength = 50
        Me.txtEmail.Properties.ReadOnly = True
        Me.txtEmail.Size = New System.Drawing.Size(409, 20)
        Me.txtEmail.TabIndex = 13
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(420, 230)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl11.TabIndex = 22
        Me.LabelControl11.Text = "Fax"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(281, 232)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl10.TabIndex = 21
        Me.LabelControl10.Text = "Telefono"
        '
        'txtFax
        '
        Me.txtFax.EnterMoveNextControl = True
        Me.txtFax.Location = New System.Drawing.Point(420, 248)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtFax.Properties.Mask.BeepOnError = True
        Me.txtFax.Properties.MaxLength = 20
        Me.txtFax.Properties.ReadOnly = True
        Me.txtFax.Size = New System.Drawing.Size(133, 20)
        Me.txtFax.TabIndex = 12
        '
        'txtTel2
        '
        Me.txtTel2.EnterMoveNextControl = True
        Me.txtTel2.Location = New System.Drawing.Point(281, 248)
        Me.txtTel2.Name = "txtTel2"
        Me.txtTel2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtTel2.Properties.Mask.BeepOnError = True
        Me.txtTel2.Properties.MaxLength = 20
        Me.txtTel2.Properties.ReadOnly = True
        Me.txtTel2.Size = New System.Drawing.Size(133, 20)
        Me.txtTel2.TabIndex = 11
        '
        'txtTel1
        '
        Me.txtTel1.EditValue = ""
        Me.txtTel1.EnterMoveNextControl = True
        Me.txtTel1.Location = New System.Drawing.Point(142, 248)
        Me.txtTel1.Name = "txtTel1"
        Me.txtTel1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtTel1.Properties.Mask.BeepOnError = True
        Me.txtTel1.Properties.MaxLength = 20
        Me.txtTel1.Properties.ReadOnly = True
        Me.txtTel1.Size = New System.Drawing.Size(133, 20)
        Me.txtTel1.TabIndex = 10
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(142, 232)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl9.TabIndex = 20
        Me.LabelControl9.Text = "Telefono"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(5, 232)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl8.TabIndex = 19
        Me.LabelControl8.Text = "Partita Iva"
        '
        'txtPiva
        '
        Me.txtPiva.EnterMoveNextControl = True
        Me.txtPiva.Location = New System.Drawing.Point(5, 248)
        Me.txtPiva.Name = "txtPiva"
        Me.txtPiva.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtPiva.Properties.Mask.BeepOnError = True
        Me.txtPiva.Properties.Mask.EditMask = "\d+"
        Me.txtPiva.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtPiva.Properties.MaxLength = 11
        Me.txtPiva.Properties.ReadOnly = True
        Me.txtPiva.Size = New System.Drawing.Size(131, 20)
        Me.txtPiva.TabIndex = 9
        '
        'txtIdAgenzia
        '
        Me.txtIdAgenzia.EnterMoveNextControl = True
        Me.txtIdAgenzia.Location = New System.Drawing.Point(482, 54)
        Me.txtIdAgenzia.Name = "txtIdAgenzia"
        Me.txtIdAgenzia.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtIdAgenzia.Properties.Mask.BeepOnError = True
        Me.txtIdAgenzia.Properties.Mask.EditMask = "\d+"
        Me.txtIdAgenzia.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtIdAgenzia.Properties.MaxLength = 6
        Me.txtIdAgenzia.Properties.ReadOnly = True
        Me.txtIdAgenzia.Size = New System.Drawing.Size(73, 20)
        Me.txtIdAgenzia.TabIndex = 2
        '
        'txtRegione
        '
        Me.txtRegione.EnterMoveNextControl = True
        Me.txtRegione.Location = New System.Drawing.Point(7, 208)
        Me.txtRegione.Name = "txtRegione"
        Me.txtRegione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtRegione.Properties.Appearance.Options.UseBackColor = True
        Me.txtRegione.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtRegione.Properties.MaxLength = 50
        Me.txtRegione.Properties.ReadOnly = True
        Me.txtRegione.Size = New System.Drawing.Size(433, 20)
        Me.txtRegione.TabIndex = 8
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(7, 192)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl7.TabIndex = 18
        Me.LabelControl7.Text = "Regione"
        '
        'txtPr
        '
        Me.txtPr.EnterMoveNextControl = True
        Me.txtPr.Location = New System.Drawing.Point(446, 169)
        Me.txtPr.Name = "txtPr"
        Me.txtPr.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPr.Properties.Appearance.Options.UseBackColor = True
        Me.txtPr.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtPr.Properties.MaxLength = 50
        Me.txtPr.Properties.ReadOnly = True
        Me.txtPr.Size = New System.Drawing.Size(45, 20)
        Me.txtPr.TabIndex = 7
        '
        'txtComune
        '
        Me.txtComune.EnterMoveNextControl = True
        Me.txtComune.Location = New System.Drawing.Point(85, 169)
        Me.txtComune.Name = "txtComune"
        Me.txtComune.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtComune.Properties.Appearance.Options.UseBackColor = True
        Me.txtComune.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtComune.Properties.MaxLength = 50
        Me.txtComune.Properties.ReadOnly = True
        Me.txtComune.Size = New System.Drawing.Size(355, 20)
        Me.txtComune.TabIndex = 6
        '
        'txtCap
        '
        Me.txtCap.EnterMoveNextControl = True
        Me.txtCap.Location = New System.Drawing.Point(5, 169)
        Me.txtCap.Name = "txtCap"
        Me.txtCap.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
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
        Me.LabelControl6.Location = New System.Drawing.Point(448, 153)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl6.TabIndex = 17
        Me.LabelControl6.Text = "Provincia"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(85, 153)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl5.TabIndex = 16
        Me.LabelControl5.Text = "Località"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 153)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(19, 13)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "Cap"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(6, 116)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl3.TabIndex = 15
        Me.LabelControl3.Text = "Indirizzo"
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.EnterMoveNextControl = True
        Me.txtIndirizzo.Location = New System.Drawing.Point(6, 131)
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtIndirizzo.Properties.MaxLength = 50
        Me.txtIndirizzo.Properties.ReadOnly = True
        Me.txtIndirizzo.Size = New System.Drawing.Size(434, 20)
        Me.txtIndirizzo.TabIndex = 4
        '
        'txtRagSoc
        '
        Me.txtRagSoc.EnterMoveNextControl = True
        Me.txtRagSoc.Location = New System.Drawing.Point(85, 54)
        Me.txtRagSoc.Name = "txtRagSoc"
        Me.txtRagSoc.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtRagSoc.Properties.MaxLength = 50
        Me.txtRagSoc.Properties.ReadOnly = True
        Me.txtRagSoc.Size = New System.Drawing.Size(388, 20)
        Me.txtRagSoc.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(85, 39)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl2.TabIndex = 12
        Me.LabelControl2.Text = "Ragione Sociale"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 39)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl1.TabIndex = 11
        Me.LabelControl1.Text = "Codice Agenzia"
        '
        'txtCodiceAgenzia
        '
        Me.txtCodiceAgenzia.EnterMoveNextControl = True
        Me.txtCodiceAgenzia.Location = New System.Drawing.Point(5, 54)
        Me.txtCodiceAgenzia.Name = "txtCodiceAgenzia"
        Me.txtCodiceAgenzia.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtCodiceAgenzia.Properties.Mask.BeepOnError = True
        Me.txtCodiceAgenzia.Properties.Mask.EditMask = "\d+"
        Me.txtCodiceAgenzia.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtCodiceAgenzia.Properties.MaxLength = 6
        Me.txtCodiceAgenzia.Properties.ReadOnly = True
        Me.txtCodiceAgenzia.Size = New System.Drawing.Size(73, 20)
        Me.txtCodiceAgenzia.TabIndex = 0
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
        Me.grpFiltro.Location = New System.Drawing.Point(4, -1)
        Me.grpFiltro.Name = "grpFiltro"
        Me.grpFiltro.Size = New System.Drawing.Size(1107, 66)
        Me.grpFiltro.TabIndex = 9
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
        Me.txtFiltraSezione.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Global.ObtaFen.My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.txtFiltraSezione.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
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
        Me.txtFiltraPr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Global.ObtaFen.My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.txtFiltraPr.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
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
        Me.btnFiltra.Size = New System.Drawing.Size(115, 25)
        Me.btnFiltra.TabIndex = 48
        Me.btnFiltra.Text = "Filtra Agenzie"
        Me.btnFiltra.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFiltra.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = Global.ObtaFen.My.Resources.Resources.exit16
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(881, 34)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(105, 25)
        Me.btnEsci.TabIndex = 47
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'grpGriglia
        '
        Me.grpGriglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGriglia.Controls.Add(Me.gridVista)
        Me.grpGriglia.Location = New System.Drawing.Point(5, 73)
        Me.grpGriglia.Name = "grpGriglia"
        Me.grpGriglia.Size = New System.Drawing.Size(535, 512)
        Me.grpGriglia.TabIndex = 10
        Me.grpGriglia.Text = "Elenco Anagrafica Agenzie"
        '
        'gridVista
        '
        Me.gridVista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridVista.Location = New System.Drawing.Point(2, 21)
        Me.gridVista.MainView = Me.grdVista
        Me.gridVista.Name = "gridVista"
        Me.gridVista.Size = New System.Drawing.Size(531, 489)
        Me.gridVista.TabIndex = 56
        Me.gridVista.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdVista})
        '
        'grdVista
        '
        Me.grdVista.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdVista.Appearance.FocusedRow.Options.UseBackColor = True
        Me.grdVista.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.id, Me.RagSoc, Me.Sezione})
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
        'RagSoc
        '
        Me.RagSoc.Caption = "Ragione Sociale"
        Me.RagSoc.FieldName = "RagSoc"
        Me.RagSoc.Name = "RagSoc"
        Me.RagSoc.Visible = True
        Me.RagSoc.VisibleIndex = 0
        '
        'Sezione
        '
        Me.Sezione.FieldName = "Sezione"
        Me.Sezione.Name = "Sezione"
        Me.Sezione.Visible = True
        Me.Sezione.VisibleIndex = 1
        '
        'XfrmAgenzie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1117, 592)
        Me.Controls.Add(Me.grpGriglia)
        Me.Controls.Add(Me.grpDettaglio)
        Me.Controls.Add(Me.grpFiltro)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "XfrmAgenzie"
        Me.Text = "Anagrafica Agenzie"
        CType(Me.grpDettaglio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDettaglio.ResumeLayout(False)
        Me.grpDettaglio.PerformLayout()
        CType(Me.txtSezione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSito.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTel2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTel1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPiva.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIdAgenzia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRegione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComune.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRagSoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodiceAgenzia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFiltro.ResumeLayout(False)
        Me.grpFiltro.PerformLayout()
        CType(Me.txtFiltraSezione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFiltraPr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpGriglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGriglia.ResumeLayout(False)
        CType(Me.gridVista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVista, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpDettaglio As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtCodiceAgenzia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRagSoc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtIdAgenzia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRegione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPr As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtComune As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtIndirizzo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSito As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTel2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTel1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPiva As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSezione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMandati As System.Windows.Forms.Button
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSoci As System.Windows.Forms.Button
    Friend WithEvents grpFiltro As System.Windows.Forms.GroupBox
    Friend WithEvents btnNuovaRicerca As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFiltraSezione As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtFiltraPr As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnFiltra As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents grpGriglia As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridVista As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdVista As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents id As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RagSoc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Sezione As DevExpress.XtraGrid.Columns.GridColumn
End Class
