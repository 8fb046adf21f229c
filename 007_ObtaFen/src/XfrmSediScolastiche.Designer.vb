<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmSediScolastiche
    Inherits DevExpress.XtraEditors.XtraForm

    'XtraForm overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XfrmSediScolastiche))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.grpDettaglio = New DevExpress.XtraEditors.GroupControl()
        Me.btnScuole = New System.Windows.Forms.Button()
        Me.txtFrazione = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtEmailIstituzionale = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFax = New DevExpress.XtraEditors.TextEdit()
        Me.txtTel2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtTel1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtRegione = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPr = New DevExpress.XtraEditors.TextEdit()
        Me.txtComune = New DevExpress.XtraEditors.TextEdit()
        Me.txtCap = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtIndirizzo = New DevExpress.XtraEditors.TextEdit()
        Me.txtDenominazione = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMeccanografico = New DevExpress.XtraEditors.TextEdit()
        Me.grpElencoScuola = New DevExpress.XtraEditors.GroupControl()
        Me.gridVista = New DevExpress.XtraGrid.GridControl()
        Me.grdVista = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CodScuola = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Denominazione = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Comune = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Provincia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grpFiltro = New System.Windows.Forms.GroupBox()
        Me.btnNuovaRicerca = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFiltraComune = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtFiltraPr = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnFiltra = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        CType(Me.grpDettaglio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDettaglio.SuspendLayout()
        CType(Me.txtFrazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailIstituzionale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.grpElencoScuola, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpElencoScuola.SuspendLayout()
        CType(Me.gridVista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVista, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFiltro.SuspendLayout()
        CType(Me.txtFiltraComune.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFiltraPr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpDettaglio
        '
        Me.grpDettaglio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDettaglio.Controls.Add(Me.btnScuole)
        Me.grpDettaglio.Controls.Add(Me.txtFrazione)
        Me.grpDettaglio.Controls.Add(Me.LabelControl14)
        Me.grpDettaglio.Controls.Add(Me.txtEmail)
        Me.grpDettaglio.Controls.Add(Me.LabelControl13)
        Me.grpDettaglio.Controls.Add(Me.LabelControl12)
        Me.grpDettaglio.Controls.Add(Me.txtEmailIstituzionale)
        Me.grpDettaglio.Controls.Add(Me.LabelControl11)
        Me.grpDettaglio.Controls.Add(Me.LabelControl10)
        Me.grpDettaglio.Controls.Add(Me.txtFax)
        Me.grpDettaglio.Controls.Add(Me.txtTel2)
        Me.grpDettaglio.Controls.Add(Me.txtTel1)
        Me.grpDettaglio.Controls.Add(Me.LabelControl9)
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
        Me.grpDettaglio.Controls.Add(Me.txtDenominazione)
        Me.grpDettaglio.Controls.Add(Me.LabelControl2)
        Me.grpDettaglio.Controls.Add(Me.LabelControl1)
        Me.grpDettaglio.Controls.Add(Me.txtMeccanografico)
        Me.grpDettaglio.Location = New System.Drawing.Point(547, 81)
        Me.grpDettaglio.Name = "grpDettaglio"
        Me.grpDettaglio.Size = New System.Drawing.Size(445, 498)
        Me.grpDettaglio.TabIndex = 2
        Me.grpDettaglio.Text = "Anagrafica Sedi Scolastiche"
        '
        'btnScuole
        '
        Me.btnScuole.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScuole.Image = CType(resources.GetObject("btnScuole.Image"), System.Drawing.Image)
        Me.btnScuole.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScuole.Location = New System.Drawing.Point(285, 451)
        Me.btnScuole.Name = "btnScuole"
        Me.btnScuole.Size = New System.Drawing.Size(150, 33)
        Me.btnScuole.TabIndex = 26
        Me.btnScuole.Text = "Visualizza Plessi"
        Me.btnScuole.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnScuole.UseVisualStyleBackColor = True
        '
        'txtFrazione
        '
        Me.txtFrazione.EnterMoveNextControl = True
        Me.txtFrazione.Location = New System.Drawing.Point(5, 168)
        Me.txtFrazione.Name = "txtFrazione"
        Me.txtFrazione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFrazione.Properties.Appearance.Options.UseBackColor = True
        Me.txtFrazione.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtFrazione.Properties.MaxLength = 50
        Me.txtFrazione.Properties.ReadOnly = True
        Me.txtFrazione.Size = New System.Drawing.Size(430, 20)
        Me.txtFrazione.TabIndex = 3
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(5, 153)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl14.TabIndex = 14
        Me.LabelControl14.Text = "Frazione"
        '
        'txtEmail
        '
        Me.txtEmail.EnterMoveNextControl = True
        Me.txtEmail.Location = New System.Drawing.Point(4, 348)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtEmail.Properties.MaxLength = 50
        Me.txtEmail.Size = New System.Drawing.Size(429, 20)
        Me.txtEmail.TabIndex = 14
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(4, 336)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl13.TabIndex = 24
        Me.LabelControl13.Text = "Email"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(5, 297)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(85, 13)
        Me.LabelControl12.TabIndex = 23
        Me.LabelControl12.Text = "Email Istituzionale"
        '
        'txtEmailIstituzionale
        '
        Me.txtEmailIstituzionale.EditValue = ""
        Me.txtEmailIstituzionale.EnterMoveNextControl = True
        Me.txtEmailIstituzionale.Location = New System.Drawing.Point(4, 312)
        Me.txtEmailIstituzionale.Name = "txtEmailIstituzionale"
        Me.txtEmailIstituzionale.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtEmailIstituzionale.Properties.MaxLength = 50
        Me.txtEmailIstituzionale.Size = New System.Drawing.Size(429, 20)
        Me.txtEmailIstituzionale.TabIndex = 13
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(292, 260)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl11.TabIndex = 22
        Me.LabelControl11.Text = "Fax"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(146, 260)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl10.TabIndex = 21
        Me.LabelControl10.Text = "Telefono"
        '
        'txtFax
        '
        Me.txtFax.EnterMoveNextControl = True
        Me.txtFax.Location = New System.Drawing.Point(292, 276)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtFax.Properties.Mask.BeepOnError = True
        Me.txtFax.Properties.MaxLength = 20
        Me.txtFax.Size = New System.Drawing.Size(140, 20)
        Me.txtFax.TabIndex = 12
        '
        'txtTel2
        '
        Me.txtTel2.EnterMoveNextControl = True
        Me.txtTel2.Location = New System.Drawing.Point(146, 276)
        Me.txtTel2.Name = "txtTel2"
        Me.txtTel2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtTel2.Properties.Mask.BeepOnError = True
        Me.txtTel2.Properties.MaxLength = 20
        Me.txtTel2.Size = New System.Drawing.Size(140, 20)
        Me.txtTel2.TabIndex = 11
        '
        'txtTel1
        '
        Me.txtTel1.EditValue = ""
        Me.txtTel1.EnterMoveNextControl = True
        Me.txtTel1.Location = New System.Drawing.Point(4, 276)
        Me.txtTel1.Name = "txtTel1"
        Me.txtTel1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtTel1.Properties.Mask.BeepOnError = True
        Me.txtTel1.Properties.MaxLength = 20
        Me.txtTel1.Size = New System.Drawing.Size(138, 20)
        Me.txtTel1.TabIndex = 10
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(4, 260)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl9.TabIndex = 20
        Me.LabelControl9.Text = "Telefono"
        '
        'txtRegione
        '
        Me.txtRegione.EnterMoveNextControl = True
        Me.txtRegione.Location = New System.Drawing.Point(5, 239)
        Me.txtRegione.Name = "txtRegione"
        Me.txtRegione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtRegione.Properties.Appearance.Options.UseBackColor = True
        Me.txtRegione.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtRegione.Properties.MaxLength = 50
        Me.txtRegione.Properties.ReadOnly = True
        Me.txtRegione.Size = New System.Drawing.Size(430, 20)
        Me.txtRegione.TabIndex = 8
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(5, 225)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl7.TabIndex = 18
        Me.LabelControl7.Text = "Regione"
        '
        'txtPr
        '
        Me.txtPr.EnterMoveNextControl = True
        Me.txtPr.Location = New System.Drawing.Point(397, 204)
        Me.txtPr.Name = "txtPr"
        Me.txtPr.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPr.Properties.Appearance.Options.UseBackColor = True
        Me.txtPr.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtPr.Properties.MaxLength = 50
        Me.txtPr.Properties.ReadOnly = True
        Me.txtPr.Size = New System.Drawing.Size(34, 20)
        Me.txtPr.TabIndex = 7
        '
        'txtComune
        '
        Me.txtComune.EnterMoveNextControl = True
        Me.txtComune.Location = New System.Drawing.Point(66, 204)
        Me.txtComune.Name = "txtComune"
        Me.txtComune.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtComune.Properties.Appearance.Options.UseBackColor = True
        Me.txtComune.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtComune.Properties.MaxLength = 50
        Me.txtComune.Properties.ReadOnly = True
        Me.txtComune.Size = New System.Drawing.Size(329, 20)
        Me.txtComune.TabIndex = 6
        '
        'txtCap
        '
        Me.txtCap.EnterMoveNextControl = True
        Me.txtCap.Location = New System.Drawing.Point(5, 204)
        Me.txtCap.Name = "txtCap"
        Me.txtCap.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtCap.Properties.Mask.BeepOnError = True
        Me.txtCap.Properties.Mask.EditMask = "\d+"
        Me.txtCap.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtCap.Properties.MaxLength = 5
        Me.txtCap.Size = New System.Drawing.Size(57, 20)
        Me.txtCap.TabIndex = 5
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(397, 188)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(10, 13)
        Me.LabelControl6.TabIndex = 17
        Me.LabelControl6.Text = "Pr"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(66, 188)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl5.TabIndex = 16
        Me.LabelControl5.Text = "Località"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 188)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(19, 13)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "Cap"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 117)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl3.TabIndex = 15
        Me.LabelControl3.Text = "Indirizzo"
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.EnterMoveNextControl = True
        Me.txtIndirizzo.Location = New System.Drawing.Point(5, 132)
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtIndirizzo.Properties.MaxLength = 50
        Me.txtIndirizzo.Size = New System.Drawing.Size(430, 20)
        Me.txtIndirizzo.TabIndex = 4
        '
        'txtDenominazione
        '
        Me.txtDenominazione.EnterMoveNextControl = True
        Me.txtDenominazione.Location = New System.Drawing.Point(5, 96)
        Me.txtDenominazione.Name = "txtDenominazione"
        Me.txtDenominazione.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtDenominazione.Properties.MaxLength = 50
        Me.txtDenominazione.Size = New System.Drawing.Size(430, 20)
        Me.txtDenominazione.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(8, 81)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(102, 13)
        Me.LabelControl2.TabIndex = 12
        Me.LabelControl2.Text = "Denominazione  Sede"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 39)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(110, 13)
        Me.LabelControl1.TabIndex = 11
        Me.LabelControl1.Text = "Codice Meccanografico"
        '
        'txtMeccanografico
        '
        Me.txtMeccanografico.EnterMoveNextControl = True
        Me.txtMeccanografico.Location = New System.Drawing.Point(5, 54)
        Me.txtMeccanografico.Name = "txtMeccanografico"
        Me.txtMeccanografico.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtMeccanografico.Properties.MaxLength = 10
        Me.txtMeccanografico.Size = New System.Drawing.Size(121, 20)
        Me.txtMeccanografico.TabIndex = 0
        '
        'grpElencoScuola
        '
        Me.grpElencoScuola.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpElencoScuola.Controls.Add(Me.gridVista)
        Me.grpElencoScuola.Location = New System.Drawing.Point(9, 83)
        Me.grpElencoScuola.Name = "grpElencoScuola"
        Me.grpElencoScuola.Size = New System.Drawing.Size(532, 498)
        Me.grpElencoScuola.TabIndex = 5
        Me.grpElencoScuola.Text = "Elenco Scuole"
        '
        'gridVista
        '
        Me.gridVista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridVista.Location = New System.Drawing.Point(2, 21)
        Me.gridVista.MainView = Me.grdVista
        Me.gridVista.Name = "gridVista"
        Me.gridVista.Size = New System.Drawing.Size(528, 475)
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
        Me.grdVista.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.CodScuola, Me.Denominazione, Me.Comune, Me.Provincia})
        Me.grdVista.GridControl = Me.gridVista
        Me.grdVista.GroupPanelText = "Trascinare colonna per eseguire raggruppamento"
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
        Me.CodScuola.FieldName = "CodSede"
        Me.CodScuola.Name = "CodScuola"
        Me.CodScuola.Visible = True
        Me.CodScuola.VisibleIndex = 0
        Me.CodScuola.Width = 105
        '
        'Denominazione
        '
        Me.Denominazione.Caption = "Nome Scuola"
        Me.Denominazione.FieldName = "NomeSede"
        Me.Denominazione.Name = "Denominazione"
        Me.Denominazione.Visible = True
        Me.Denominazione.VisibleIndex = 1
        Me.Denominazione.Width = 300
        '
        'Comune
        '
        Me.Comune.Caption = "Comune"
        Me.Comune.FieldName = "Comune"
        Me.Comune.Name = "Comune"
        Me.Comune.Visible = True
        Me.Comune.VisibleIndex = 2
        Me.Comune.Width = 233
        '
        'Provincia
        '
        Me.Provincia.Caption = "Pr"
        Me.Provincia.FieldName = "Provincia"
        Me.Provincia.Name = "Provincia"
        Me.Provincia.Visible = True
        Me.Provincia.VisibleIndex = 3
        Me.Provincia.Width = 40
        '
        'grpFiltro
        '
        Me.grpFiltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFiltro.Controls.Add(Me.btnNuovaRicerca)
        Me.grpFiltro.Controls.Add(Me.Label2)
        Me.grpFiltro.Controls.Add(Me.Label1)
        Me.grpFiltro.Controls.Add(Me.txtFiltraComune)
        Me.grpFiltro.Controls.Add(Me.txtFiltraPr)
        Me.grpFiltro.Controls.Add(Me.btnFiltra)
        Me.grpFiltro.Controls.Add(Me.btnEsci)
        Me.grpFiltro.Location = New System.Drawing.Point(9, 12)
        Me.grpFiltro.Name = "grpFiltro"
        Me.grpFiltro.Size = New System.Drawing.Size(986, 65)
        Me.grpFiltro.TabIndex = 8
        Me.grpFiltro.TabStop = False
        '
        'btnNuovaRicerca
        '
        Me.btnNuovaRicerca.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnNuovaRicerca.Image = CType(resources.GetObject("btnNuovaRicerca.Image"), System.Drawing.Image)
        Me.btnNuovaRicerca.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovaRicerca.Location = New System.Drawing.Point(601, 28)
        Me.btnNuovaRicerca.Name = "btnNuovaRicerca"
        Me.btnNuovaRicerca.Size = New System.Drawing.Size(122, 30)
        Me.btnNuovaRicerca.TabIndex = 61
        Me.btnNuovaRicerca.Text = "Nuova Ricerca"
        Me.btnNuovaRicerca.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovaRicerca.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label2.Location = New System.Drawing.Point(3, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 17)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "Provincia"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label1.Location = New System.Drawing.Point(292, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 17)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Comune"
        '
        'txtFiltraComune
        '
        Me.txtFiltraComune.EnterMoveNextControl = True
        Me.txtFiltraComune.Location = New System.Drawing.Point(292, 34)
        Me.txtFiltraComune.Name = "txtFiltraComune"
        Me.txtFiltraComune.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtFiltraComune.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtFiltraComune.Properties.Appearance.Options.UseBackColor = True
        Me.txtFiltraComune.Properties.Appearance.Options.UseFont = True
        Me.txtFiltraComune.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("txtFiltraComune.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.txtFiltraComune.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtFiltraComune.Properties.ReadOnly = True
        Me.txtFiltraComune.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFiltraComune.Size = New System.Drawing.Size(303, 22)
        Me.txtFiltraComune.TabIndex = 50
        '
        'txtFiltraPr
        '
        Me.txtFiltraPr.EnterMoveNextControl = True
        Me.txtFiltraPr.Location = New System.Drawing.Point(6, 36)
        Me.txtFiltraPr.Name = "txtFiltraPr"
        Me.txtFiltraPr.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtFiltraPr.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtFiltraPr.Properties.Appearance.Options.UseBackColor = True
        Me.txtFiltraPr.Properties.Appearance.Options.UseFont = True
        Me.txtFiltraPr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("txtFiltraPr.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.txtFiltraPr.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtFiltraPr.Properties.ReadOnly = True
        Me.txtFiltraPr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFiltraPr.Size = New System.Drawing.Size(281, 22)
        Me.txtFiltraPr.TabIndex = 49
        '
        'btnFiltra
        '
        Me.btnFiltra.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFiltra.Image = CType(resources.GetObject("btnFiltra.Image"), System.Drawing.Image)
        Me.btnFiltra.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFiltra.Location = New System.Drawing.Point(727, 28)
        Me.btnFiltra.Name = "btnFiltra"
        Me.btnFiltra.Size = New System.Drawing.Size(122, 30)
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
        Me.btnEsci.Location = New System.Drawing.Point(853, 28)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(122, 30)
        Me.btnEsci.TabIndex = 47
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'XfrmSediScolastiche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1002, 589)
        Me.Controls.Add(Me.grpFiltro)
        Me.Controls.Add(Me.grpElencoScuola)
        Me.Controls.Add(Me.grpDettaglio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "XfrmSediScolastiche"
        Me.Text = "Anagrafica Sedi Scolastiche"
        CType(Me.grpDettaglio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDettaglio.ResumeLayout(False)
        Me.grpDettaglio.PerformLayout()
        CType(Me.txtFrazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailIstituzionale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.grpElencoScuola, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpElencoScuola.ResumeLayout(False)
        CType(Me.gridVista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVista, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFiltro.ResumeLayout(False)
        Me.grpFiltro.PerformLayout()
        CType(Me.txtFiltraComune.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFiltraPr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpDettaglio As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtFrazione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmailIstituzionale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTel2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTel1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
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
    Friend WithEvents txtDenominazione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMeccanografico As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnScuole As System.Windows.Forms.Button
    Friend WithEvents grpElencoScuola As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridVista As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdVista As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CodScuola As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Denominazione As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Comune As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Provincia As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grpFiltro As System.Windows.Forms.GroupBox
    Friend WithEvents btnNuovaRicerca As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFiltraComune As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtFiltraPr As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnFiltra As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
End Class
