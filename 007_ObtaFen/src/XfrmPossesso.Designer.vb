<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmPossesso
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XfrmPossesso))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.grpElencoScuola = New DevExpress.XtraEditors.GroupControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gridVista = New DevExpress.XtraGrid.GridControl()
        Me.grdVista = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Editore = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Libro = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Scuola = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Cl = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Sez = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CodSpr = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CodSpc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.C = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DaAcquistare = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IdAdozioni = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.btnCarica = New System.Windows.Forms.Button()
        Me.grpAgente = New System.Windows.Forms.GroupBox()
        Me.txtCodiceScuola = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbProvince = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl = New System.Windows.Forms.Label()
        Me.cmbAgenti = New System.Windows.Forms.ComboBox()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.PossessoAgenti = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ExPossessoAgenti = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpElencoScuola, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpElencoScuola.SuspendLayout()
        CType(Me.gridVista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVista, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAgente.SuspendLayout()
        CType(Me.txtCodiceScuola.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'grpElencoScuola
        '
        Me.grpElencoScuola.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpElencoScuola.Controls.Add(Me.Label2)
        Me.grpElencoScuola.Controls.Add(Me.gridVista)
        Me.grpElencoScuola.Location = New System.Drawing.Point(6, 62)
        Me.grpElencoScuola.Name = "grpElencoScuola"
        Me.grpElencoScuola.Size = New System.Drawing.Size(1012, 360)
        Me.grpElencoScuola.TabIndex = 5
        Me.grpElencoScuola.Text = "Elenco Scuole"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(441, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(562, 13)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "Cliccare con il tasto destro del mouse sulla  casella del  campo Acquisto per mod" & _
            "ificare il contenuto"
        '
        'gridVista
        '
        Me.gridVista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridVista.Location = New System.Drawing.Point(2, 21)
        Me.gridVista.MainView = Me.grdVista
        Me.gridVista.Name = "gridVista"
        Me.gridVista.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1})
        Me.gridVista.Size = New System.Drawing.Size(1008, 337)
        Me.gridVista.TabIndex = 57
        Me.gridVista.ToolTipController = Me.ToolTipController1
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
        Me.grdVista.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Editore, Me.Libro, Me.Scuola, Me.Cl, Me.Sez, Me.CodSpr, Me.CodSpc, Me.C, Me.DaAcquistare, Me.ExPossessoAgenti, Me.PossessoAgenti, Me.IdAdozioni})
        Me.grdVista.CustomizationFormBounds = New System.Drawing.Rectangle(836, 573, 210, 172)
        StyleFormatCondition1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        StyleFormatCondition1.Appearance.ForeColor = System.Drawing.Color.Green
        StyleFormatCondition1.Appearance.Options.UseFont = True
        StyleFormatCondition1.Appearance.Options.UseForeColor = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.NotEqual
        StyleFormatCondition1.Value1 = "S"
        Me.grdVista.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition1})
        Me.grdVista.GridControl = Me.gridVista
        Me.grdVista.GroupCount = 3
        Me.grdVista.GroupPanelText = "Trascinare colonna per eseguire raggruppamento"
        Me.grdVista.Name = "grdVista"
        Me.grdVista.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.grdVista.OptionsView.ColumnAutoWidth = False
        Me.grdVista.OptionsView.EnableAppearanceEvenRow = True
        Me.grdVista.OptionsView.EnableAppearanceOddRow = True
        Me.grdVista.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.Scuola, DevExpress.Data.ColumnSortOrder.Ascending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.Cl, DevExpress.Data.ColumnSortOrder.Ascending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.Sez, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'Editore
        '
        Me.Editore.Caption = "Editore"
        Me.Editore.FieldName = "EDITORE"
        Me.Editore.Name = "Editore"
        Me.Editore.OptionsColumn.ReadOnly = True
        Me.Editore.Visible = True
        Me.Editore.VisibleIndex = 3
        Me.Editore.Width = 97
        '
        'Libro
        '
        Me.Libro.Caption = "Libro"
        Me.Libro.FieldName = "Libro"
        Me.Libro.Name = "Libro"
        Me.Libro.OptionsColumn.ReadOnly = True
        Me.Libro.Visible = True
        Me.Libro.VisibleIndex = 2
        Me.Libro.Width = 400
        '
        'Scuola
        '
        Me.Scuola.Caption = "Scuola"
        Me.Scuola.FieldName = "Scuola"
        Me.Scuola.Name = "Scuola"
        Me.Scuola.OptionsColumn.ReadOnly = True
        Me.Scuola.Visible = True
        Me.Scuola.VisibleIndex = 2
        Me.Scuola.Width = 469
        '
        'Cl
        '
        Me.Cl.Caption = "Cl"
        Me.Cl.FieldName = "Classe"
        Me.Cl.Name = "Cl"
        Me.Cl.OptionsColumn.ReadOnly = True
        Me.Cl.Visible = True
        Me.Cl.VisibleIndex = 2
        Me.Cl.Width = 40
        '
        'Sez
        '
        Me.Sez.Caption = "Sez"
        Me.Sez.FieldName = "Sezione"
        Me.Sez.Name = "Sez"
        Me.Sez.OptionsColumn.ReadOnly = True
        Me.Sez.Visible = True
        Me.Sez.VisibleIndex = 2
        Me.Sez.Width = 25
        '
        'CodSpr
        '
        Me.CodSpr.Caption = "Cod.Spr."
        Me.CodSpr.FieldName = "CodSperimentazione"
        Me.CodSpr.Name = "CodSpr"
        Me.CodSpr.OptionsColumn.ReadOnly = True
        Me.CodSpr.Visible = True
        Me.CodSpr.VisibleIndex = 0
        Me.CodSpr.Width = 130
        '
        'CodSpc
        '
        Me.CodSpc.Caption = "Cod.Spec."
        Me.CodSpc.FieldName = "CodSpecializzazione"
        Me.CodSpc.Name = "CodSpc"
        Me.CodSpc.OptionsColumn.ReadOnly = True
        Me.CodSpc.Visible = True
        Me.CodSpc.VisibleIndex = 1
        Me.CodSpc.Width = 90
        '
        'C
        '
        Me.C.AppearanceCell.Options.UseTextOptions = True
        Me.C.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.C.AppearanceHeader.Options.UseTextOptions = True
        Me.C.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.C.Caption = "C"
        Me.C.FieldName = "Consigliato"
        Me.C.Name = "C"
        Me.C.OptionsColumn.ReadOnly = True
        Me.C.Visible = True
        Me.C.VisibleIndex = 4
        Me.C.Width = 30
        '
        'DaAcquistare
        '
        Me.DaAcquistare.AppearanceHeader.Options.UseTextOptions = True
        Me.DaAcquistare.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.DaAcquistare.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.DaAcquistare.Caption = "DaAcquistare"
        Me.DaAcquistare.FieldName = "DaAcquistare"
        Me.DaAcquistare.Name = "DaAcquistare"
        Me.DaAcquistare.OptionsColumn.ReadOnly = True
        Me.DaAcquistare.Width = 50
        '
        'IdAdozioni
        '
        Me.IdAdozioni.Caption = "IdAdozioni"
        Me.IdAdozioni.FieldName = "IdAdozioni"
        Me.IdAdozioni.Name = "IdAdozioni"
        '
        'ToolTipController1
        '
        Me.ToolTipController1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolTipController1.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolTipController1.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.ToolTipController1.Appearance.Image = My.Resources.Resources.associa_agenti
        Me.ToolTipController1.Appearance.Options.UseBackColor = True
        Me.ToolTipController1.Appearance.Options.UseImage = True
        Me.ToolTipController1.IconSize = DevExpress.Utils.ToolTipIconSize.Large
        Me.ToolTipController1.Rounded = True
        Me.ToolTipController1.ToolTipStyle = DevExpress.Utils.ToolTipStyle.Windows7
        Me.ToolTipController1.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        'btnCarica
        '
        Me.btnCarica.Image = My.Resources.Resources.refresh16
        Me.btnCarica.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCarica.Location = New System.Drawing.Point(862, 11)
        Me.btnCarica.Name = "btnCarica"
        Me.btnCarica.Size = New System.Drawing.Size(137, 24)
        Me.btnCarica.TabIndex = 6
        Me.btnCarica.Text = "Carica Griglia"
        Me.btnCarica.UseVisualStyleBackColor = True
        '
        'grpAgente
        '
        Me.grpAgente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAgente.Controls.Add(Me.txtCodiceScuola)
        Me.grpAgente.Controls.Add(Me.Label4)
        Me.grpAgente.Controls.Add(Me.cmbProvince)
        Me.grpAgente.Controls.Add(Me.Label1)
        Me.grpAgente.Controls.Add(Me.btnCarica)
        Me.grpAgente.Controls.Add(Me.lbl)
        Me.grpAgente.Controls.Add(Me.cmbAgenti)
        Me.grpAgente.Location = New System.Drawing.Point(7, 3)
        Me.grpAgente.Name = "grpAgente"
        Me.grpAgente.Size = New System.Drawing.Size(1010, 43)
        Me.grpAgente.TabIndex = 7
        Me.grpAgente.TabStop = False
        '
        'txtCodiceScuola
        '
        Me.txtCodiceScuola.Location = New System.Drawing.Point(686, 12)
        Me.txtCodiceScuola.Name = "txtCodiceScuola"
        Me.txtCodiceScuola.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("txtCodiceScuola.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.txtCodiceScuola.Size = New System.Drawing.Size(144, 22)
        Me.txtCodiceScuola.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(605, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Singola Scuola"
        '
        'cmbProvince
        '
        Me.cmbProvince.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProvince.FormattingEnabled = True
        Me.cmbProvince.Location = New System.Drawing.Point(371, 13)
        Me.cmbProvince.Name = "cmbProvince"
        Me.cmbProvince.Size = New System.Drawing.Size(228, 21)
        Me.cmbProvince.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(315, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Provincia"
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.Location = New System.Drawing.Point(7, 16)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(42, 13)
        Me.lbl.TabIndex = 5
        Me.lbl.Text = "Agente"
        '
        'cmbAgenti
        '
        Me.cmbAgenti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAgenti.FormattingEnabled = True
        Me.cmbAgenti.Location = New System.Drawing.Point(55, 13)
        Me.cmbAgenti.Name = "cmbAgenti"
        Me.cmbAgenti.Size = New System.Drawing.Size(254, 21)
        Me.cmbAgenti.TabIndex = 4
        '
        'btnSalva
        '
        Me.btnSalva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSalva.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnSalva.Image = My.Resources.Resources.save_332
        Me.btnSalva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalva.Location = New System.Drawing.Point(7, 428)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(204, 40)
        Me.btnSalva.TabIndex = 8
        Me.btnSalva.Text = "Salva Modifiche Possesso"
        Me.btnSalva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = My.Resources.Resources.Close_window32
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(888, 428)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(130, 40)
        Me.btnEsci.TabIndex = 10
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'PossessoAgenti
        '
        Me.PossessoAgenti.AppearanceCell.Options.UseTextOptions = True
        Me.PossessoAgenti.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.PossessoAgenti.AppearanceHeader.Options.UseTextOptions = True
        Me.PossessoAgenti.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.PossessoAgenti.Caption = "Acquisto"
        Me.PossessoAgenti.FieldName = "PossessoAgenti"
        Me.PossessoAgenti.Name = "PossessoAgenti"
        Me.PossessoAgenti.Visible = True
        Me.PossessoAgenti.VisibleIndex = 5
        '
        'ExPossessoAgenti
        '
        Me.ExPossessoAgenti.Caption = "ExPossessoAgenti"
        Me.ExPossessoAgenti.FieldName = "ExPossessoAgenti"
        Me.ExPossessoAgenti.Name = "ExPossessoAgenti"
        '
        'XfrmPossesso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1027, 477)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.grpAgente)
        Me.Controls.Add(Me.grpElencoScuola)
        Me.Name = "XfrmPossesso"
        Me.Text = "Gestione Possesso Adozioni "
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpElencoScuola, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpElencoScuola.ResumeLayout(False)
        Me.grpElencoScuola.PerformLayout()
        CType(Me.gridVista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVista, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAgente.ResumeLayout(False)
        Me.grpAgente.PerformLayout()
        CType(Me.txtCodiceScuola.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpElencoScuola As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gridVista As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdVista As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnCarica As System.Windows.Forms.Button
    Friend WithEvents Editore As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Scuola As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Cl As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Sez As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CodSpr As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CodSpc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents C As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grpAgente As System.Windows.Forms.GroupBox
    Friend WithEvents cmbProvince As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents cmbAgenti As System.Windows.Forms.ComboBox
    Friend WithEvents Libro As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents IdAdozioni As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents DaAcquistare As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents txtCodiceScuola As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ExPossessoAgenti As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PossessoAgenti As DevExpress.XtraGrid.Columns.GridColumn
End Class
