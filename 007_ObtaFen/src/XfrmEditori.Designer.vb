<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmEditori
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
        Me.grpGriglia = New DevExpress.XtraEditors.GroupControl
        Me.gridVista = New DevExpress.XtraGrid.GridControl
        Me.grdVista = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.CodEd = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Editore = New DevExpress.XtraGrid.Columns.GridColumn
        Me.grpDettaglio = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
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
        Me.txtSigla = New DevExpress.XtraEditors.TextEdit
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
        Me.txtCodEd = New DevExpress.XtraEditors.TextEdit
        Me.btnEsci = New System.Windows.Forms.Button
        CType(Me.grpGriglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGriglia.SuspendLayout()
        CType(Me.gridVista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpDettaglio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDettaglio.SuspendLayout()
        CType(Me.txtSito.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTel2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTel1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSigla.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComune.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRagSoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodEd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpGriglia
        '
        Me.grpGriglia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpGriglia.Controls.Add(Me.gridVista)
        Me.grpGriglia.Location = New System.Drawing.Point(5, 5)
        Me.grpGriglia.Name = "grpGriglia"
        Me.grpGriglia.Size = New System.Drawing.Size(536, 511)
        Me.grpGriglia.TabIndex = 12
        Me.grpGriglia.Text = "Elenco Anagrafica Editori"
        '
        'gridVista
        '
        Me.gridVista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridVista.Location = New System.Drawing.Point(2, 21)
        Me.gridVista.MainView = Me.grdVista
        Me.gridVista.Name = "gridVista"
        Me.gridVista.Size = New System.Drawing.Size(532, 488)
        Me.gridVista.TabIndex = 56
        Me.gridVista.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdVista})
        '
        'grdVista
        '
        Me.grdVista.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdVista.Appearance.FocusedRow.Options.UseBackColor = True
        Me.grdVista.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.CodEd, Me.Editore})
        Me.grdVista.GridControl = Me.gridVista
        Me.grdVista.GroupPanelText = "Trascinare colonna per eseguire raggruppamento"
        Me.grdVista.Name = "grdVista"
        Me.grdVista.OptionsBehavior.Editable = False
        Me.grdVista.OptionsView.EnableAppearanceEvenRow = True
        Me.grdVista.OptionsView.EnableAppearanceOddRow = True
        Me.grdVista.OptionsView.ShowAutoFilterRow = True
        Me.grdVista.OptionsView.ShowGroupPanel = False
        '
        'CodEd
        '
        Me.CodEd.Caption = "Codice"
        Me.CodEd.FieldName = "CODED"
        Me.CodEd.Name = "CodEd"
        Me.CodEd.Visible = True
        Me.CodEd.VisibleIndex = 0
        Me.CodEd.Width = 80
        '
        'Editore
        '
        Me.Editore.Caption = "Editore"
        Me.Editore.FieldName = "EDITORE"
        Me.Editore.Name = "Editore"
        Me.Editore.Visible = True
        Me.Editore.VisibleIndex = 1
        Me.Editore.Width = 433
        '
        'grpDettaglio
        '
        Me.grpDettaglio.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.grpDettaglio.Controls.Add(Me.LabelControl15)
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
        Me.grpDettaglio.Controls.Add(Me.txtSigla)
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
        Me.grpDettaglio.Controls.Add(Me.txtCodEd)
        Me.grpDettaglio.Location = New System.Drawing.Point(545, 5)
        Me.grpDettaglio.Name = "grpDettaglio"
        Me.grpDettaglio.Size = New System.Drawing.Size(566, 449)
        Me.grpDettaglio.TabIndex = 13
        Me.grpDettaglio.Text = "Dettaglio Anagrafica Editore"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(483, 39)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl15.TabIndex = 13
        Me.LabelControl15.Text = "Sigla"
        '
        'txtSito
        '
        Me.txtSito.EnterMoveNextControl = True
        Me.txtSito.Location = New System.Drawing.Point(6, 249)
        Me.txtSito.Name = "txtSito"
        Me.txtSito.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtSito.Properties.MaxLength = 50
        Me.txtSito.Properties.ReadOnly = True
        Me.txtSito.Size = New System.Drawing.Size(414, 20)
        Me.txtSito.TabIndex = 14
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(6, 237)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl13.TabIndex = 24
        Me.LabelControl13.Text = "Sito"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(7, 199)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl12.TabIndex = 23
        Me.LabelControl12.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.EditValue = ""
        Me.txtEmail.EnterMoveNextControl = True
        Me.txtEmail.Location = New System.Drawing.Point(6, 214)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtEmail.Properties.MaxLength = 50
        Me.txtEmail.Properties.ReadOnly = True
        Me.txtEmail.Size = New System.Drawing.Size(414, 20)
        Me.txtEmail.TabIndex = 13
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(287, 159)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl11.TabIndex = 22
        Me.LabelControl11.Text = "Fax"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(148, 161)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl10.TabIndex = 21
        Me.LabelControl10.Text = "Telefono"
        '
        'txtFax
        '
        Me.txtFax.EnterMoveNextControl = True
        Me.txtFax.Location = New System.Drawing.Point(287, 177)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtFax.Properties.Mask.BeepOnError = True
        Me.txtFax.Properties.MaxLength = 20
        Me.txtFax.Properties.ReadOnly = True
        Me.txtFax.Size = New System.Drawing.Size(133, 20)
        Me.txtFax.TabIndex = 12
        '
        'txtTel2
        '
        Me.txtTel2.EnterMoveNextControl = True
        Me.txtTel2.Location = New System.Drawing.Point(148, 177)
        Me.txtTel2.Name = "txtTel2"
        Me.txtTel2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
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
        Me.txtTel1.Location = New System.Drawing.Point(8, 177)
        Me.txtTel1.Name = "txtTel1"
        Me.txtTel1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtTel1.Properties.Mask.BeepOnError = True
        Me.txtTel1.Properties.MaxLength = 20
        Me.txtTel1.Properties.ReadOnly = True
        Me.txtTel1.Size = New System.Drawing.Size(133, 20)
        Me.txtTel1.TabIndex = 10
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(8, 161)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl9.TabIndex = 20
        Me.LabelControl9.Text = "Telefono"
        '
        'txtSigla
        '
        Me.txtSigla.EnterMoveNextControl = True
        Me.txtSigla.Location = New System.Drawing.Point(482, 54)
        Me.txtSigla.Name = "txtSigla"
        Me.txtSigla.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtSigla.Properties.Mask.BeepOnError = True
        Me.txtSigla.Properties.Mask.EditMask = "\d+"
        Me.txtSigla.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtSigla.Properties.MaxLength = 6
        Me.txtSigla.Properties.ReadOnly = True
        Me.txtSigla.Size = New System.Drawing.Size(73, 20)
        Me.txtSigla.TabIndex = 2
        '
        'txtPr
        '
        Me.txtPr.EnterMoveNextControl = True
        Me.txtPr.Location = New System.Drawing.Point(446, 133)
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
        Me.txtComune.Location = New System.Drawing.Point(85, 133)
        Me.txtComune.Name = "txtComune"
        Me.txtComune.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtComune.Properties.Appearance.Options.UseBackColor = True
        Me.txtComune.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtComune.Properties.MaxLength = 50
        Me.txtComune.Properties.ReadOnly = True
        Me.txtComune.Size = New System.Drawing.Size(355, 20)
        Me.txtComune.TabIndex = 6
        '
        'txtCap
        '
        Me.txtCap.EnterMoveNextControl = True
        Me.txtCap.Location = New System.Drawing.Point(5, 133)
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
        Me.LabelControl6.Location = New System.Drawing.Point(448, 117)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl6.TabIndex = 17
        Me.LabelControl6.Text = "Provincia"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(85, 117)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl5.TabIndex = 16
        Me.LabelControl5.Text = "Località"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(5, 117)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(19, 13)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "Cap"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(6, 80)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl3.TabIndex = 15
        Me.LabelControl3.Text = "Indirizzo"
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.EnterMoveNextControl = True
        Me.txtIndirizzo.Location = New System.Drawing.Point(6, 95)
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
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
        Me.txtRagSoc.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtRagSoc.Properties.MaxLength = 50
        Me.txtRagSoc.Properties.ReadOnly = True
        Me.txtRagSoc.Size = New System.Drawing.Size(388, 20)
        Me.txtRagSoc.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(85, 39)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl2.TabIndex = 12
        Me.LabelControl2.Text = "Editore"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 39)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl1.TabIndex = 11
        Me.LabelControl1.Text = "Codice Editore"
        '
        'txtCodEd
        '
        Me.txtCodEd.EnterMoveNextControl = True
        Me.txtCodEd.Location = New System.Drawing.Point(5, 54)
        Me.txtCodEd.Name = "txtCodEd"
        Me.txtCodEd.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtCodEd.Properties.Mask.BeepOnError = True
        Me.txtCodEd.Properties.Mask.EditMask = "\d+"
        Me.txtCodEd.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtCodEd.Properties.MaxLength = 6
        Me.txtCodEd.Properties.ReadOnly = True
        Me.txtCodEd.Size = New System.Drawing.Size(73, 20)
        Me.txtCodEd.TabIndex = 0
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = My.Resources.Resources.Close_window32
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(1006, 469)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(105, 39)
        Me.btnEsci.TabIndex = 48
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'XfrmEditori
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1125, 520)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.grpDettaglio)
        Me.Controls.Add(Me.grpGriglia)
        Me.Name = "XfrmEditori"
        Me.Text = "Anagrafica Editori"
        CType(Me.grpGriglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGriglia.ResumeLayout(False)
        CType(Me.gridVista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpDettaglio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDettaglio.ResumeLayout(False)
        Me.grpDettaglio.PerformLayout()
        CType(Me.txtSito.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTel2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTel1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSigla.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComune.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRagSoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodEd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpGriglia As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridVista As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdVista As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CodEd As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Editore As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grpDettaglio As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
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
    Friend WithEvents txtSigla As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPr As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtComune As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtIndirizzo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRagSoc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCodEd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnEsci As System.Windows.Forms.Button
End Class
