<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmLibri
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XfrmLibri))
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Me.TotAdo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grpElenco = New DevExpress.XtraEditors.GroupControl()
        Me.gridVista = New DevExpress.XtraGrid.GridControl()
        Me.grdVista = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ISBN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Autore = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Titolo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Editore = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Edizione = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Prezzo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CodOpera = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CdPar = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grpFiltro = New System.Windows.Forms.GroupBox()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.btnFiltra = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.chkSoloAdottati = New System.Windows.Forms.CheckBox()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbMaterie = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.cmbEditori = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.txtFiltroISBN = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFiltroTitolo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFiltroAutore = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.grpDettaglio = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAdoAgenzia = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAdoNaz = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.txtEsaurito = New DevExpress.XtraEditors.TextEdit()
        Me.txtTipLib = New DevExpress.XtraEditors.TextEdit()
        Me.txtTipScu = New DevExpress.XtraEditors.TextEdit()
        Me.txtControllo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCl5 = New DevExpress.XtraEditors.TextEdit()
        Me.txtCl4 = New DevExpress.XtraEditors.TextEdit()
        Me.txtCl3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtCl2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtCl1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAnnoEdizione = New DevExpress.XtraEditors.TextEdit()
        Me.txtSpe3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtSpe2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtSpe1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVol2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtTitoloOpera = New DevExpress.XtraEditors.TextEdit()
        Me.txtCodOpera = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPagine2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPagine = New DevExpress.XtraEditors.TextEdit()
        Me.txtPrezzo = New DevExpress.XtraEditors.TextEdit()
        Me.txtDataPrezzo = New DevExpress.XtraEditors.TextEdit()
        Me.txtVol = New DevExpress.XtraEditors.TextEdit()
        Me.txtMateria = New DevExpress.XtraEditors.TextEdit()
        Me.txtEditore = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAutore = New DevExpress.XtraEditors.TextEdit()
        Me.txtTitolo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCodISBN = New DevExpress.XtraEditors.TextEdit()
        CType(Me.grpElenco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpElenco.SuspendLayout()
        CType(Me.gridVista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVista, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFiltro.SuspendLayout()
        CType(Me.cmbMaterie.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEditori.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFiltroISBN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFiltroTitolo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFiltroAutore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpDettaglio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDettaglio.SuspendLayout()
        CType(Me.txtAdoAgenzia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdoNaz.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEsaurito.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTipLib.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTipScu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtControllo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCl5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCl4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCl3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCl2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAnnoEdizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpe3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpe2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpe1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVol2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitoloOpera.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodOpera.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagine2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagine.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrezzo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataPrezzo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVol.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMateria.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEditore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAutore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitolo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodISBN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TotAdo
        '
        Me.TotAdo.Caption = "Tot.Ado"
        Me.TotAdo.FieldName = "TotAdo"
        Me.TotAdo.Name = "TotAdo"
        Me.TotAdo.Visible = True
        Me.TotAdo.VisibleIndex = 0
        Me.TotAdo.Width = 60
        '
        'grpElenco
        '
        Me.grpElenco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpElenco.CaptionLocation = DevExpress.Utils.Locations.Left
        Me.grpElenco.Controls.Add(Me.gridVista)
        Me.grpElenco.Location = New System.Drawing.Point(6, 114)
        Me.grpElenco.Name = "grpElenco"
        Me.grpElenco.Size = New System.Drawing.Size(579, 518)
        Me.grpElenco.TabIndex = 5
        Me.grpElenco.Text = "Elenco Opere"
        '
        'gridVista
        '
        Me.gridVista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridVista.Location = New System.Drawing.Point(2, 21)
        Me.gridVista.MainView = Me.grdVista
        Me.gridVista.Name = "gridVista"
        Me.gridVista.Size = New System.Drawing.Size(575, 495)
        Me.gridVista.TabIndex = 56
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
        Me.grdVista.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.TotAdo, Me.ISBN, Me.Autore, Me.Titolo, Me.Editore, Me.Edizione, Me.Prezzo, Me.CodOpera, Me.CdPar})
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
        Me.grdVista.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "CodISBN", Nothing, "Tot.ISBN {0}")})
        Me.grdVista.Name = "grdVista"
        Me.grdVista.OptionsBehavior.Editable = False
        Me.grdVista.OptionsView.EnableAppearanceEvenRow = True
        Me.grdVista.OptionsView.EnableAppearanceOddRow = True
        Me.grdVista.OptionsView.ShowAutoFilterRow = True
        Me.grdVista.OptionsView.ShowFooter = True
        '
        'ISBN
        '
        Me.ISBN.Caption = "ISBN"
        Me.ISBN.FieldName = "CodISBN"
        Me.ISBN.FieldNameSortGroup = "CodISBN"
        Me.ISBN.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.ISBN.Name = "ISBN"
        Me.ISBN.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "CodISBN", "Tot.ISBN {0}")})
        Me.ISBN.Visible = True
        Me.ISBN.VisibleIndex = 1
        Me.ISBN.Width = 100
        '
        'Autore
        '
        Me.Autore.Caption = "Autore/i"
        Me.Autore.FieldName = "Autore"
        Me.Autore.Name = "Autore"
        Me.Autore.Visible = True
        Me.Autore.VisibleIndex = 2
        Me.Autore.Width = 120
        '
        'Titolo
        '
        Me.Titolo.Caption = "Titolo"
        Me.Titolo.FieldName = "Titolo"
        Me.Titolo.Name = "Titolo"
        Me.Titolo.Visible = True
        Me.Titolo.VisibleIndex = 3
        Me.Titolo.Width = 180
        '
        'Editore
        '
        Me.Editore.Caption = "Editore"
        Me.Editore.FieldName = "Editore"
        Me.Editore.Name = "Editore"
        Me.Editore.Visible = True
        Me.Editore.VisibleIndex = 4
        Me.Editore.Width = 120
        '
        'Edizione
        '
        Me.Edizione.Caption = "Ed."
        Me.Edizione.FieldName = "Novita"
        Me.Edizione.Name = "Edizione"
        Me.Edizione.Visible = True
        Me.Edizione.VisibleIndex = 5
        Me.Edizione.Width = 50
        '
        'Prezzo
        '
        Me.Prezzo.Caption = "Prezzo"
        Me.Prezzo.DisplayFormat.FormatString = "{0:c2}"
        Me.Prezzo.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.Prezzo.FieldName = "Prezzo"
        Me.Prezzo.Name = "Prezzo"
        Me.Prezzo.Visible = True
        Me.Prezzo.VisibleIndex = 6
        Me.Prezzo.Width = 102
        '
        'CodOpera
        '
        Me.CodOpera.Caption = "Cod.Opera"
        Me.CodOpera.FieldName = "CodOpe"
        Me.CodOpera.Name = "CodOpera"
        Me.CodOpera.Visible = True
        Me.CodOpera.VisibleIndex = 7
        Me.CodOpera.Width = 100
        '
        'CdPar
        '
        Me.CdPar.Caption = "CdPar"
        Me.CdPar.FieldName = "CdPar"
        Me.CdPar.Name = "CdPar"
        '
        'grpFiltro
        '
        Me.grpFiltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFiltro.Controls.Add(Me.LabelControl24)
        Me.grpFiltro.Controls.Add(Me.btnFiltra)
        Me.grpFiltro.Controls.Add(Me.btnEsci)
        Me.grpFiltro.Controls.Add(Me.chkSoloAdottati)
        Me.grpFiltro.Controls.Add(Me.LabelControl17)
        Me.grpFiltro.Controls.Add(Me.LabelControl9)
        Me.grpFiltro.Controls.Add(Me.cmbMaterie)
        Me.grpFiltro.Controls.Add(Me.cmbEditori)
        Me.grpFiltro.Controls.Add(Me.txtFiltroISBN)
        Me.grpFiltro.Controls.Add(Me.LabelControl20)
        Me.grpFiltro.Controls.Add(Me.txtFiltroTitolo)
        Me.grpFiltro.Controls.Add(Me.LabelControl19)
        Me.grpFiltro.Controls.Add(Me.txtFiltroAutore)
        Me.grpFiltro.Controls.Add(Me.LabelControl18)
        Me.grpFiltro.Location = New System.Drawing.Point(5, -3)
        Me.grpFiltro.Name = "grpFiltro"
        Me.grpFiltro.Size = New System.Drawing.Size(1001, 109)
        Me.grpFiltro.TabIndex = 6
        Me.grpFiltro.TabStop = False
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl24.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl24.Location = New System.Drawing.Point(10, 85)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(707, 13)
        Me.LabelControl24.TabIndex = 63
        Me.LabelControl24.Text = "Calcolo Adozioni:  scuole Elementari && Medie conteggiate solo classe Prime , scu" & _
            "ole Superiori conteggiate classi Prime && Terze"
        '
        'btnFiltra
        '
        Me.btnFiltra.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFiltra.Image = CType(resources.GetObject("btnFiltra.Image"), System.Drawing.Image)
        Me.btnFiltra.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFiltra.Location = New System.Drawing.Point(870, 16)
        Me.btnFiltra.Name = "btnFiltra"
        Me.btnFiltra.Size = New System.Drawing.Size(118, 30)
        Me.btnFiltra.TabIndex = 48
        Me.btnFiltra.Text = "Filtra Libri"
        Me.btnFiltra.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFiltra.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = CType(resources.GetObject("btnEsci.Image"), System.Drawing.Image)
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(870, 59)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(118, 30)
        Me.btnEsci.TabIndex = 47
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'chkSoloAdottati
        '
        Me.chkSoloAdottati.AutoSize = True
        Me.chkSoloAdottati.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSoloAdottati.Location = New System.Drawing.Point(716, 58)
        Me.chkSoloAdottati.Name = "chkSoloAdottati"
        Me.chkSoloAdottati.Size = New System.Drawing.Size(136, 17)
        Me.chkSoloAdottati.TabIndex = 46
        Me.chkSoloAdottati.Text = "Visualizza Solo Adottati"
        Me.chkSoloAdottati.UseVisualStyleBackColor = True
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(357, 42)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl17.TabIndex = 45
        Me.LabelControl17.Text = "Materia/e"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(9, 42)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl9.TabIndex = 44
        Me.LabelControl9.Text = "Editore/i"
        '
        'cmbMaterie
        '
        Me.cmbMaterie.EditValue = ""
        Me.cmbMaterie.Location = New System.Drawing.Point(356, 56)
        Me.cmbMaterie.Name = "cmbMaterie"
        Me.cmbMaterie.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbMaterie.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing)})
        Me.cmbMaterie.Properties.SelectAllItemCaption = "(Seleziona Tutti)"
        Me.cmbMaterie.Size = New System.Drawing.Size(352, 20)
        Me.cmbMaterie.TabIndex = 43
        '
        'cmbEditori
        '
        Me.cmbEditori.EditValue = ""
        Me.cmbEditori.Location = New System.Drawing.Point(8, 56)
        Me.cmbEditori.Name = "cmbEditori"
        Me.cmbEditori.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbEditori.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing)})
        Me.cmbEditori.Properties.SelectAllItemCaption = "(Seleziona Tutti)"
        Me.cmbEditori.Size = New System.Drawing.Size(342, 20)
        Me.cmbEditori.TabIndex = 42
        '
        'txtFiltroISBN
        '
        Me.txtFiltroISBN.EnterMoveNextControl = True
        Me.txtFiltroISBN.Location = New System.Drawing.Point(716, 22)
        Me.txtFiltroISBN.Name = "txtFiltroISBN"
        Me.txtFiltroISBN.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtFiltroISBN.Properties.MaxLength = 13
        Me.txtFiltroISBN.Size = New System.Drawing.Size(142, 20)
        Me.txtFiltroISBN.TabIndex = 41
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(717, 9)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl20.TabIndex = 20
        Me.LabelControl20.Text = "Codice ISBN"
        '
        'txtFiltroTitolo
        '
        Me.txtFiltroTitolo.EnterMoveNextControl = True
        Me.txtFiltroTitolo.Location = New System.Drawing.Point(356, 22)
        Me.txtFiltroTitolo.Name = "txtFiltroTitolo"
        Me.txtFiltroTitolo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtFiltroTitolo.Properties.MaxLength = 50
        Me.txtFiltroTitolo.Size = New System.Drawing.Size(352, 20)
        Me.txtFiltroTitolo.TabIndex = 19
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(357, 9)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl19.TabIndex = 18
        Me.LabelControl19.Text = "Titolo"
        '
        'txtFiltroAutore
        '
        Me.txtFiltroAutore.EnterMoveNextControl = True
        Me.txtFiltroAutore.Location = New System.Drawing.Point(7, 22)
        Me.txtFiltroAutore.Name = "txtFiltroAutore"
        Me.txtFiltroAutore.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtFiltroAutore.Properties.MaxLength = 50
        Me.txtFiltroAutore.Size = New System.Drawing.Size(343, 20)
        Me.txtFiltroAutore.TabIndex = 17
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(10, 9)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl18.TabIndex = 16
        Me.LabelControl18.Text = "Autore"
        '
        'grpDettaglio
        '
        Me.grpDettaglio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDettaglio.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.grpDettaglio.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDettaglio.Appearance.Options.UseBackColor = True
        Me.grpDettaglio.Appearance.Options.UseFont = True
        Me.grpDettaglio.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDettaglio.AppearanceCaption.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.grpDettaglio.AppearanceCaption.Options.UseFont = True
        Me.grpDettaglio.Controls.Add(Me.LabelControl26)
        Me.grpDettaglio.Controls.Add(Me.txtAdoAgenzia)
        Me.grpDettaglio.Controls.Add(Me.LabelControl25)
        Me.grpDettaglio.Controls.Add(Me.txtAdoNaz)
        Me.grpDettaglio.Controls.Add(Me.LabelControl23)
        Me.grpDettaglio.Controls.Add(Me.LabelControl22)
        Me.grpDettaglio.Controls.Add(Me.LabelControl21)
        Me.grpDettaglio.Controls.Add(Me.LabelControl11)
        Me.grpDettaglio.Controls.Add(Me.txtEsaurito)
        Me.grpDettaglio.Controls.Add(Me.txtTipLib)
        Me.grpDettaglio.Controls.Add(Me.txtTipScu)
        Me.grpDettaglio.Controls.Add(Me.txtControllo)
        Me.grpDettaglio.Controls.Add(Me.LabelControl7)
        Me.grpDettaglio.Controls.Add(Me.LabelControl13)
        Me.grpDettaglio.Controls.Add(Me.txtCl5)
        Me.grpDettaglio.Controls.Add(Me.txtCl4)
        Me.grpDettaglio.Controls.Add(Me.txtCl3)
        Me.grpDettaglio.Controls.Add(Me.txtCl2)
        Me.grpDettaglio.Controls.Add(Me.txtCl1)
        Me.grpDettaglio.Controls.Add(Me.LabelControl16)
        Me.grpDettaglio.Controls.Add(Me.txtAnnoEdizione)
        Me.grpDettaglio.Controls.Add(Me.txtSpe3)
        Me.grpDettaglio.Controls.Add(Me.txtSpe2)
        Me.grpDettaglio.Controls.Add(Me.txtSpe1)
        Me.grpDettaglio.Controls.Add(Me.LabelControl15)
        Me.grpDettaglio.Controls.Add(Me.LabelControl12)
        Me.grpDettaglio.Controls.Add(Me.txtVol2)
        Me.grpDettaglio.Controls.Add(Me.txtTitoloOpera)
        Me.grpDettaglio.Controls.Add(Me.txtCodOpera)
        Me.grpDettaglio.Controls.Add(Me.LabelControl10)
        Me.grpDettaglio.Controls.Add(Me.txtPagine2)
        Me.grpDettaglio.Controls.Add(Me.LabelControl8)
        Me.grpDettaglio.Controls.Add(Me.txtPagine)
        Me.grpDettaglio.Controls.Add(Me.txtPrezzo)
        Me.grpDettaglio.Controls.Add(Me.txtDataPrezzo)
        Me.grpDettaglio.Controls.Add(Me.txtVol)
        Me.grpDettaglio.Controls.Add(Me.txtMateria)
        Me.grpDettaglio.Controls.Add(Me.txtEditore)
        Me.grpDettaglio.Controls.Add(Me.LabelControl14)
        Me.grpDettaglio.Controls.Add(Me.LabelControl6)
        Me.grpDettaglio.Controls.Add(Me.LabelControl5)
        Me.grpDettaglio.Controls.Add(Me.LabelControl4)
        Me.grpDettaglio.Controls.Add(Me.LabelControl3)
        Me.grpDettaglio.Controls.Add(Me.txtAutore)
        Me.grpDettaglio.Controls.Add(Me.txtTitolo)
        Me.grpDettaglio.Controls.Add(Me.LabelControl2)
        Me.grpDettaglio.Controls.Add(Me.LabelControl1)
        Me.grpDettaglio.Controls.Add(Me.txtCodISBN)
        Me.grpDettaglio.Location = New System.Drawing.Point(591, 112)
        Me.grpDettaglio.Name = "grpDettaglio"
        Me.grpDettaglio.Size = New System.Drawing.Size(415, 518)
        Me.grpDettaglio.TabIndex = 8
        Me.grpDettaglio.Text = "Dettaglio Opera Selezionata"
        '
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(201, 373)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl26.TabIndex = 70
        Me.LabelControl26.Text = "Ado.Agenzia"
        '
        'txtAdoAgenzia
        '
        Me.txtAdoAgenzia.EnterMoveNextControl = True
        Me.txtAdoAgenzia.Location = New System.Drawing.Point(268, 366)
        Me.txtAdoAgenzia.Name = "txtAdoAgenzia"
        Me.txtAdoAgenzia.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAdoAgenzia.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAdoAgenzia.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtAdoAgenzia.Properties.MaxLength = 50
        Me.txtAdoAgenzia.Properties.ReadOnly = True
        Me.txtAdoAgenzia.Size = New System.Drawing.Size(50, 20)
        Me.txtAdoAgenzia.TabIndex = 69
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(5, 373)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl25.TabIndex = 68
        Me.LabelControl25.Text = "Ado.Nazionale"
        Me.LabelControl25.Visible = False
        '
        'txtAdoNaz
        '
        Me.txtAdoNaz.EnterMoveNextControl = True
        Me.txtAdoNaz.Location = New System.Drawing.Point(87, 366)
        Me.txtAdoNaz.Name = "txtAdoNaz"
        Me.txtAdoNaz.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAdoNaz.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAdoNaz.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtAdoNaz.Properties.MaxLength = 50
        Me.txtAdoNaz.Properties.ReadOnly = True
        Me.txtAdoNaz.Size = New System.Drawing.Size(51, 20)
        Me.txtAdoNaz.TabIndex = 67
        Me.txtAdoNaz.Visible = False
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(337, 373)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl23.TabIndex = 66
        Me.LabelControl23.Text = "Spunta"
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(363, 265)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl22.TabIndex = 65
        Me.LabelControl22.Text = "Esaurito"
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(195, 309)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl21.TabIndex = 64
        Me.LabelControl21.Text = "Tipo Libro"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(4, 309)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl11.TabIndex = 63
        Me.LabelControl11.Text = "Tipo Scuola"
        '
        'txtEsaurito
        '
        Me.txtEsaurito.EnterMoveNextControl = True
        Me.txtEsaurito.Location = New System.Drawing.Point(360, 284)
        Me.txtEsaurito.Name = "txtEsaurito"
        Me.txtEsaurito.Properties.Appearance.Options.UseTextOptions = True
        Me.txtEsaurito.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtEsaurito.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtEsaurito.Properties.MaxLength = 50
        Me.txtEsaurito.Properties.ReadOnly = True
        Me.txtEsaurito.Size = New System.Drawing.Size(44, 20)
        Me.txtEsaurito.TabIndex = 62
        '
        'txtTipLib
        '
        Me.txtTipLib.EnterMoveNextControl = True
        Me.txtTipLib.Location = New System.Drawing.Point(195, 328)
        Me.txtTipLib.Name = "txtTipLib"
        Me.txtTipLib.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtTipLib.Properties.MaxLength = 50
        Me.txtTipLib.Properties.ReadOnly = True
        Me.txtTipLib.Size = New System.Drawing.Size(209, 20)
        Me.txtTipLib.TabIndex = 61
        '
        'txtTipScu
        '
        Me.txtTipScu.EnterMoveNextControl = True
        Me.txtTipScu.Location = New System.Drawing.Point(5, 328)
        Me.txtTipScu.Name = "txtTipScu"
        Me.txtTipScu.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtTipScu.Properties.MaxLength = 50
        Me.txtTipScu.Properties.ReadOnly = True
        Me.txtTipScu.Size = New System.Drawing.Size(181, 20)
        Me.txtTipScu.TabIndex = 60
        '
        'txtControllo
        '
        Me.txtControllo.EnterMoveNextControl = True
        Me.txtControllo.Location = New System.Drawing.Point(377, 366)
        Me.txtControllo.Name = "txtControllo"
        Me.txtControllo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtControllo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtControllo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtControllo.Properties.MaxLength = 50
        Me.txtControllo.Properties.ReadOnly = True
        Me.txtControllo.Size = New System.Drawing.Size(29, 20)
        Me.txtControllo.TabIndex = 59
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl7.LineStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LabelControl7.Location = New System.Drawing.Point(303, 217)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(100, 17)
        Me.LabelControl7.TabIndex = 58
        Me.LabelControl7.Text = "Pagine"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl13.Location = New System.Drawing.Point(173, 262)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(143, 19)
        Me.LabelControl13.TabIndex = 57
        Me.LabelControl13.Text = "Specializzazioni"
        '
        'txtCl5
        '
        Me.txtCl5.EnterMoveNextControl = True
        Me.txtCl5.Location = New System.Drawing.Point(136, 284)
        Me.txtCl5.Name = "txtCl5"
        Me.txtCl5.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCl5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCl5.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtCl5.Properties.MaxLength = 50
        Me.txtCl5.Properties.ReadOnly = True
        Me.txtCl5.Size = New System.Drawing.Size(26, 20)
        Me.txtCl5.TabIndex = 56
        '
        'txtCl4
        '
        Me.txtCl4.EnterMoveNextControl = True
        Me.txtCl4.Location = New System.Drawing.Point(104, 283)
        Me.txtCl4.Name = "txtCl4"
        Me.txtCl4.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCl4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCl4.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtCl4.Properties.MaxLength = 50
        Me.txtCl4.Properties.ReadOnly = True
        Me.txtCl4.Size = New System.Drawing.Size(26, 20)
        Me.txtCl4.TabIndex = 55
        '
        'txtCl3
        '
        Me.txtCl3.EnterMoveNextControl = True
        Me.txtCl3.Location = New System.Drawing.Point(72, 283)
        Me.txtCl3.Name = "txtCl3"
        Me.txtCl3.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCl3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCl3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtCl3.Properties.MaxLength = 50
        Me.txtCl3.Properties.ReadOnly = True
        Me.txtCl3.Size = New System.Drawing.Size(26, 20)
        Me.txtCl3.TabIndex = 54
        '
        'txtCl2
        '
        Me.txtCl2.EnterMoveNextControl = True
        Me.txtCl2.Location = New System.Drawing.Point(39, 283)
        Me.txtCl2.Name = "txtCl2"
        Me.txtCl2.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCl2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCl2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtCl2.Properties.MaxLength = 50
        Me.txtCl2.Properties.ReadOnly = True
        Me.txtCl2.Size = New System.Drawing.Size(26, 20)
        Me.txtCl2.TabIndex = 53
        '
        'txtCl1
        '
        Me.txtCl1.EnterMoveNextControl = True
        Me.txtCl1.Location = New System.Drawing.Point(4, 283)
        Me.txtCl1.Name = "txtCl1"
        Me.txtCl1.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCl1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCl1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtCl1.Properties.MaxLength = 50
        Me.txtCl1.Properties.ReadOnly = True
        Me.txtCl1.Size = New System.Drawing.Size(26, 20)
        Me.txtCl1.TabIndex = 52
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(259, 239)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl16.TabIndex = 50
        Me.LabelControl16.Text = "/"
        '
        'txtAnnoEdizione
        '
        Me.txtAnnoEdizione.EnterMoveNextControl = True
        Me.txtAnnoEdizione.Location = New System.Drawing.Point(173, 237)
        Me.txtAnnoEdizione.Name = "txtAnnoEdizione"
        Me.txtAnnoEdizione.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtAnnoEdizione.Properties.MaxLength = 50
        Me.txtAnnoEdizione.Properties.ReadOnly = True
        Me.txtAnnoEdizione.Size = New System.Drawing.Size(44, 20)
        Me.txtAnnoEdizione.TabIndex = 49
        '
        'txtSpe3
        '
        Me.txtSpe3.EnterMoveNextControl = True
        Me.txtSpe3.Location = New System.Drawing.Point(274, 284)
        Me.txtSpe3.Name = "txtSpe3"
        Me.txtSpe3.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSpe3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtSpe3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtSpe3.Properties.MaxLength = 50
        Me.txtSpe3.Properties.ReadOnly = True
        Me.txtSpe3.Size = New System.Drawing.Size(44, 20)
        Me.txtSpe3.TabIndex = 48
        '
        'txtSpe2
        '
        Me.txtSpe2.EnterMoveNextControl = True
        Me.txtSpe2.Location = New System.Drawing.Point(224, 284)
        Me.txtSpe2.Name = "txtSpe2"
        Me.txtSpe2.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSpe2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtSpe2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtSpe2.Properties.MaxLength = 50
        Me.txtSpe2.Properties.ReadOnly = True
        Me.txtSpe2.Size = New System.Drawing.Size(44, 20)
        Me.txtSpe2.TabIndex = 47
        '
        'txtSpe1
        '
        Me.txtSpe1.EnterMoveNextControl = True
        Me.txtSpe1.Location = New System.Drawing.Point(174, 284)
        Me.txtSpe1.Name = "txtSpe1"
        Me.txtSpe1.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSpe1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtSpe1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtSpe1.Properties.MaxLength = 50
        Me.txtSpe1.Properties.ReadOnly = True
        Me.txtSpe1.Size = New System.Drawing.Size(44, 20)
        Me.txtSpe1.TabIndex = 46
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(173, 222)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl15.TabIndex = 45
        Me.LabelControl15.Text = "Edizione"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl12.Location = New System.Drawing.Point(5, 263)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(158, 19)
        Me.LabelControl12.TabIndex = 43
        Me.LabelControl12.Text = "Classi"
        '
        'txtVol2
        '
        Me.txtVol2.EnterMoveNextControl = True
        Me.txtVol2.Location = New System.Drawing.Point(265, 236)
        Me.txtVol2.Name = "txtVol2"
        Me.txtVol2.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVol2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVol2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtVol2.Properties.MaxLength = 50
        Me.txtVol2.Properties.ReadOnly = True
        Me.txtVol2.Size = New System.Drawing.Size(29, 20)
        Me.txtVol2.TabIndex = 42
        '
        'txtTitoloOpera
        '
        Me.txtTitoloOpera.EnterMoveNextControl = True
        Me.txtTitoloOpera.Location = New System.Drawing.Point(234, 40)
        Me.txtTitoloOpera.Name = "txtTitoloOpera"
        Me.txtTitoloOpera.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTitoloOpera.Properties.Appearance.Options.UseBackColor = True
        Me.txtTitoloOpera.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtTitoloOpera.Properties.MaxLength = 50
        Me.txtTitoloOpera.Properties.ReadOnly = True
        Me.txtTitoloOpera.Size = New System.Drawing.Size(168, 20)
        Me.txtTitoloOpera.TabIndex = 41
        '
        'txtCodOpera
        '
        Me.txtCodOpera.EnterMoveNextControl = True
        Me.txtCodOpera.Location = New System.Drawing.Point(121, 40)
        Me.txtCodOpera.Name = "txtCodOpera"
        Me.txtCodOpera.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtCodOpera.Properties.MaxLength = 13
        Me.txtCodOpera.Properties.ReadOnly = True
        Me.txtCodOpera.Size = New System.Drawing.Size(110, 20)
        Me.txtCodOpera.TabIndex = 40
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(121, 25)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl10.TabIndex = 39
        Me.LabelControl10.Text = "Codice Opera"
        '
        'txtPagine2
        '
        Me.txtPagine2.EnterMoveNextControl = True
        Me.txtPagine2.Location = New System.Drawing.Point(360, 236)
        Me.txtPagine2.Name = "txtPagine2"
        Me.txtPagine2.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPagine2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPagine2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtPagine2.Properties.MaxLength = 50
        Me.txtPagine2.Properties.ReadOnly = True
        Me.txtPagine2.Size = New System.Drawing.Size(44, 20)
        Me.txtPagine2.TabIndex = 37
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(348, 239)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(8, 13)
        Me.LabelControl8.TabIndex = 36
        Me.LabelControl8.Text = "+"
        '
        'txtPagine
        '
        Me.txtPagine.EnterMoveNextControl = True
        Me.txtPagine.Location = New System.Drawing.Point(302, 236)
        Me.txtPagine.Name = "txtPagine"
        Me.txtPagine.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPagine.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPagine.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtPagine.Properties.MaxLength = 50
        Me.txtPagine.Properties.ReadOnly = True
        Me.txtPagine.Size = New System.Drawing.Size(44, 20)
        Me.txtPagine.TabIndex = 7
        '
        'txtPrezzo
        '
        Me.txtPrezzo.EnterMoveNextControl = True
        Me.txtPrezzo.Location = New System.Drawing.Point(5, 237)
        Me.txtPrezzo.Name = "txtPrezzo"
        Me.txtPrezzo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPrezzo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtPrezzo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtPrezzo.Properties.Mask.EditMask = "c2"
        Me.txtPrezzo.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtPrezzo.Properties.MaxLength = 8
        Me.txtPrezzo.Properties.ReadOnly = True
        Me.txtPrezzo.Size = New System.Drawing.Size(67, 20)
        Me.txtPrezzo.TabIndex = 9
        '
        'txtDataPrezzo
        '
        Me.txtDataPrezzo.EnterMoveNextControl = True
        Me.txtDataPrezzo.Location = New System.Drawing.Point(78, 237)
        Me.txtDataPrezzo.Name = "txtDataPrezzo"
        Me.txtDataPrezzo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtDataPrezzo.Properties.Mask.EditMask = "d"
        Me.txtDataPrezzo.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTime
        Me.txtDataPrezzo.Properties.MaxLength = 50
        Me.txtDataPrezzo.Properties.ReadOnly = True
        Me.txtDataPrezzo.Size = New System.Drawing.Size(77, 20)
        Me.txtDataPrezzo.TabIndex = 8
        '
        'txtVol
        '
        Me.txtVol.EnterMoveNextControl = True
        Me.txtVol.Location = New System.Drawing.Point(226, 236)
        Me.txtVol.Name = "txtVol"
        Me.txtVol.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVol.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVol.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtVol.Properties.MaxLength = 50
        Me.txtVol.Properties.ReadOnly = True
        Me.txtVol.Size = New System.Drawing.Size(29, 20)
        Me.txtVol.TabIndex = 6
        '
        'txtMateria
        '
        Me.txtMateria.EnterMoveNextControl = True
        Me.txtMateria.Location = New System.Drawing.Point(5, 192)
        Me.txtMateria.Name = "txtMateria"
        Me.txtMateria.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMateria.Properties.Appearance.Options.UseBackColor = True
        Me.txtMateria.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtMateria.Properties.MaxLength = 50
        Me.txtMateria.Properties.ReadOnly = True
        Me.txtMateria.Size = New System.Drawing.Size(399, 20)
        Me.txtMateria.TabIndex = 5
        '
        'txtEditore
        '
        Me.txtEditore.EnterMoveNextControl = True
        Me.txtEditore.Location = New System.Drawing.Point(5, 156)
        Me.txtEditore.Name = "txtEditore"
        Me.txtEditore.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEditore.Properties.Appearance.Options.UseBackColor = True
        Me.txtEditore.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtEditore.Properties.MaxLength = 50
        Me.txtEditore.Properties.ReadOnly = True
        Me.txtEditore.Size = New System.Drawing.Size(397, 20)
        Me.txtEditore.TabIndex = 4
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(5, 141)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl14.TabIndex = 14
        Me.LabelControl14.Text = "Editore"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(5, 178)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl6.TabIndex = 17
        Me.LabelControl6.Text = "Materia"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(5, 218)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(144, 13)
        Me.LabelControl5.TabIndex = 16
        Me.LabelControl5.Text = "Prezzo / Data Aggiornamento "
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl4.LineStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LabelControl4.Location = New System.Drawing.Point(227, 218)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(65, 17)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "Volume"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(5, 63)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl3.TabIndex = 15
        Me.LabelControl3.Text = "Autore"
        '
        'txtAutore
        '
        Me.txtAutore.EnterMoveNextControl = True
        Me.txtAutore.Location = New System.Drawing.Point(5, 79)
        Me.txtAutore.Name = "txtAutore"
        Me.txtAutore.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtAutore.Properties.MaxLength = 50
        Me.txtAutore.Properties.ReadOnly = True
        Me.txtAutore.Size = New System.Drawing.Size(397, 20)
        Me.txtAutore.TabIndex = 2
        '
        'txtTitolo
        '
        Me.txtTitolo.EnterMoveNextControl = True
        Me.txtTitolo.Location = New System.Drawing.Point(5, 120)
        Me.txtTitolo.Name = "txtTitolo"
        Me.txtTitolo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtTitolo.Properties.MaxLength = 50
        Me.txtTitolo.Properties.ReadOnly = True
        Me.txtTitolo.Size = New System.Drawing.Size(397, 20)
        Me.txtTitolo.TabIndex = 3
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 105)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl2.TabIndex = 12
        Me.LabelControl2.Text = "Titolo"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 25)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl1.TabIndex = 11
        Me.LabelControl1.Text = "Codice ISBN"
        '
        'txtCodISBN
        '
        Me.txtCodISBN.EnterMoveNextControl = True
        Me.txtCodISBN.Location = New System.Drawing.Point(5, 40)
        Me.txtCodISBN.Name = "txtCodISBN"
        Me.txtCodISBN.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtCodISBN.Properties.MaxLength = 13
        Me.txtCodISBN.Properties.ReadOnly = True
        Me.txtCodISBN.Size = New System.Drawing.Size(110, 20)
        Me.txtCodISBN.TabIndex = 1
        '
        'XfrmLibri
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 640)
        Me.Controls.Add(Me.grpDettaglio)
        Me.Controls.Add(Me.grpFiltro)
        Me.Controls.Add(Me.grpElenco)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "XfrmLibri"
        Me.Text = "Anagrafica Libri"
        CType(Me.grpElenco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpElenco.ResumeLayout(False)
        CType(Me.gridVista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVista, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFiltro.ResumeLayout(False)
        Me.grpFiltro.PerformLayout()
        CType(Me.cmbMaterie.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEditori.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFiltroISBN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFiltroTitolo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFiltroAutore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpDettaglio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDettaglio.ResumeLayout(False)
        Me.grpDettaglio.PerformLayout()
        CType(Me.txtAdoAgenzia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdoNaz.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEsaurito.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTipLib.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTipScu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtControllo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCl5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCl4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCl3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCl2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAnnoEdizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpe3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpe2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpe1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVol2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitoloOpera.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodOpera.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagine2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagine.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrezzo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataPrezzo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVol.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMateria.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEditore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAutore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitolo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodISBN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpElenco As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridVista As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdVista As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents grpFiltro As System.Windows.Forms.GroupBox
    Friend WithEvents txtFiltroISBN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFiltroTitolo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFiltroAutore As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbEditori As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents ISBN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Autore As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Titolo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Editore As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Edizione As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Prezzo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CodOpera As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TotAdo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbMaterie As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents chkSoloAdottati As System.Windows.Forms.CheckBox
    Friend WithEvents btnFiltra As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents CdPar As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grpDettaglio As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCl5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCl4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCl3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCl2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCl1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAnnoEdizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSpe3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSpe2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSpe1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVol2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTitoloOpera As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCodOpera As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPagine2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPagine As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPrezzo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDataPrezzo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtVol As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMateria As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEditore As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAutore As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTitolo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCodISBN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEsaurito As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTipLib As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTipScu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtControllo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAdoAgenzia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAdoNaz As DevExpress.XtraEditors.TextEdit
End Class
