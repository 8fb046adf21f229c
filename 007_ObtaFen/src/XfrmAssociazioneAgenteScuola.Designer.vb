<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmAssociazioneAgenteScuola
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition2 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.Editori_2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Editori = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.pnlFiltro = New System.Windows.Forms.Panel()
        Me.rdTipoScuole = New DevExpress.XtraEditors.RadioGroup()
        Me.lblFiltroAttivo = New System.Windows.Forms.Label()
        Me.btnFiltraScuole = New System.Windows.Forms.Button()
        Me.grpScuoleOff = New DevExpress.XtraEditors.GroupControl()
        Me.grid = New DevExpress.XtraGrid.GridControl()
        Me.grd = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CodSede = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CodScuola = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NomeScuola = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Comune = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Provincia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NumPrime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NumAlunni = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.txtTotK1Alunni = New System.Windows.Forms.TextBox()
        Me.txtTotMMAlunni = New System.Windows.Forms.TextBox()
        Me.txtTotEEAlunni = New System.Windows.Forms.TextBox()
        Me.txtTotK1 = New System.Windows.Forms.TextBox()
        Me.txtTotMM = New System.Windows.Forms.TextBox()
        Me.txtTotEE = New System.Windows.Forms.TextBox()
        Me.txtTotEE4 = New System.Windows.Forms.TextBox()
        Me.txtTotEE4Alunni = New System.Windows.Forms.TextBox()
        Me.txtTot3K1 = New System.Windows.Forms.TextBox()
        Me.txtTotK13Alunni = New System.Windows.Forms.TextBox()
        Me.btnAddScuoleNonAssociate = New System.Windows.Forms.Button()
        Me.txtRigheSelezionate = New System.Windows.Forms.TextBox()
        Me.lblSelezione = New System.Windows.Forms.Label()
        Me.grpAgente = New System.Windows.Forms.GroupBox()
        Me.cmbAgenti = New System.Windows.Forms.ComboBox()
        Me.grpPulsanti = New System.Windows.Forms.GroupBox()
        Me.btnStampaDettaglio = New System.Windows.Forms.Button()
        Me.lblSelezioneDaEliminare = New System.Windows.Forms.Label()
        Me.txtRigheDaEliminare = New System.Windows.Forms.TextBox()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnStampa = New System.Windows.Forms.Button()
        Me.btnEliminaAgente = New System.Windows.Forms.Button()
        Me.grpScuoleOn = New DevExpress.XtraEditors.GroupControl()
        Me.gridScuoleAgente = New DevExpress.XtraGrid.GridControl()
        Me.grdScuoleAgente = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnRimuoviAssociate = New System.Windows.Forms.Button()
        Me.grpTotali = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlFiltro.SuspendLayout()
        CType(Me.rdTipoScuole.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpScuoleOff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpScuoleOff.SuspendLayout()
        CType(Me.grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAgente.SuspendLayout()
        Me.grpPulsanti.SuspendLayout()
        CType(Me.grpScuoleOn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpScuoleOn.SuspendLayout()
        CType(Me.gridScuoleAgente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdScuoleAgente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTotali.SuspendLayout()
        Me.SuspendLayout()
        '
        'Editori_2
        '
        Me.Editori_2.Caption = "Ed"
        Me.Editori_2.FieldName = "Editori"
        Me.Editori_2.Name = "Editori_2"
        '
        'Editori
        '
        Me.Editori.Caption = "Ed"
        Me.Editori.FieldName = "Editori"
        Me.Editori.Name = "Editori"
        '
        'pnlFiltro
        '
        Me.pnlFiltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlFiltro.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlFiltro.Controls.Add(Me.rdTipoScuole)
        Me.pnlFiltro.Controls.Add(Me.lblFiltroAttivo)
        Me.pnlFiltro.Controls.Add(Me.btnFiltraScuole)
        Me.pnlFiltro.Location = New System.Drawing.Point(484, 57)
        Me.pnlFiltro.Name = "pnlFiltro"
        Me.pnlFiltro.Size = New System.Drawing.Size(607, 70)
        Me.pnlFiltro.TabIndex = 0
        '
        'rdTipoScuole
        '
        Me.rdTipoScuole.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdTipoScuole.EditValue = CType(1, Short)
        Me.rdTipoScuole.Location = New System.Drawing.Point(521, 3)
        Me.rdTipoScuole.Name = "rdTipoScuole"
        Me.rdTipoScuole.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdTipoScuole.Properties.Appearance.Options.UseBackColor = True
        Me.rdTipoScuole.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdTipoScuole.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Short), "Scuole EE"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Short), "Scuole MM"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(3, Short), "Scuole SU")})
        Me.rdTipoScuole.Size = New System.Drawing.Size(81, 63)
        Me.rdTipoScuole.TabIndex = 2
        '
        'lblFiltroAttivo
        '
        Me.lblFiltroAttivo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFiltroAttivo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFiltroAttivo.Location = New System.Drawing.Point(90, 7)
        Me.lblFiltroAttivo.Name = "lblFiltroAttivo"
        Me.lblFiltroAttivo.Size = New System.Drawing.Size(425, 59)
        Me.lblFiltroAttivo.TabIndex = 1
        '
        'btnFiltraScuole
        '
        Me.btnFiltraScuole.Location = New System.Drawing.Point(3, 5)
        Me.btnFiltraScuole.Name = "btnFiltraScuole"
        Me.btnFiltraScuole.Size = New System.Drawing.Size(83, 61)
        Me.btnFiltraScuole.TabIndex = 0
        Me.btnFiltraScuole.Text = "Filtra Scuole"
        Me.btnFiltraScuole.UseVisualStyleBackColor = True
        '
        'grpScuoleOff
        '
        Me.grpScuoleOff.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpScuoleOff.Controls.Add(Me.grid)
        Me.grpScuoleOff.Controls.Add(Me.btnAddScuoleNonAssociate)
        Me.grpScuoleOff.Location = New System.Drawing.Point(483, 133)
        Me.grpScuoleOff.Name = "grpScuoleOff"
        Me.grpScuoleOff.Size = New System.Drawing.Size(609, 539)
        Me.grpScuoleOff.TabIndex = 2
        Me.grpScuoleOff.Text = "Elenco Scuole non associate"
        '
        'grid
        '
        Me.grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid.Location = New System.Drawing.Point(2, 21)
        Me.grid.MainView = Me.grd
        Me.grid.Name = "grid"
        Me.grid.Size = New System.Drawing.Size(605, 516)
        Me.grid.TabIndex = 58
        Me.grid.ToolTipController = Me.ToolTipController1
        Me.grid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grd})
        '
        'grd
        '
        Me.grd.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grd.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.grd.Appearance.FocusedRow.Options.UseBackColor = True
        Me.grd.Appearance.FocusedRow.Options.UseForeColor = True
        Me.grd.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grd.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.grd.Appearance.SelectedRow.Options.UseBackColor = True
        Me.grd.Appearance.SelectedRow.Options.UseForeColor = True
        Me.grd.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.CodSede, Me.CodScuola, Me.NomeScuola, Me.Comune, Me.Provincia, Me.NumPrime, Me.NumAlunni, Me.Editori_2})
        StyleFormatCondition1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition1.Appearance.ForeColor = System.Drawing.Color.Red
        StyleFormatCondition1.Appearance.Options.UseFont = True
        StyleFormatCondition1.Appearance.Options.UseForeColor = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Column = Me.Editori_2
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.NotEqual
        StyleFormatCondition1.Tag = ""
        StyleFormatCondition1.Value1 = "C"
        Me.grd.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition1})
        Me.grd.GridControl = Me.grid
        Me.grd.GroupPanelText = "Trascinare colonna per eseguire raggruppamento"
        Me.grd.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Codice", Nothing, "Tot.Codici: {0}"), New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "NumPrime", Nothing, "Tot. Classi Prime: {0}"), New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "NumAlunni", Nothing, "Tot. Alunni: {0}")})
        Me.grd.Name = "grd"
        Me.grd.OptionsBehavior.Editable = False
        Me.grd.OptionsSelection.MultiSelect = True
        Me.grd.OptionsView.EnableAppearanceEvenRow = True
        Me.grd.OptionsView.EnableAppearanceOddRow = True
        Me.grd.OptionsView.ShowAutoFilterRow = True
        Me.grd.OptionsView.ShowFooter = True
        '
        'CodSede
        '
        Me.CodSede.Caption = "Cod.Sede"
        Me.CodSede.FieldName = "CodSede"
        Me.CodSede.Name = "CodSede"
        Me.CodSede.Visible = True
        Me.CodSede.VisibleIndex = 0
        '
        'CodScuola
        '
        Me.CodScuola.Caption = "Codice"
        Me.CodScuola.FieldName = "CodScuola"
        Me.CodScuola.Name = "CodScuola"
        Me.CodScuola.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "CodScuola", "Tot.Plessi {0}")})
        Me.CodScuola.Visible = True
        Me.CodScuola.VisibleIndex = 1
        '
        'NomeScuola
        '
        Me.NomeScuola.Caption = "Nome Scuola"
        Me.NomeScuola.FieldName = "NomeScuola"
        Me.NomeScuola.Name = "NomeScuola"
        Me.NomeScuola.Visible = True
        Me.NomeScuola.VisibleIndex = 2
        Me.NomeScuola.Width = 169
        '
        'Comune
        '
        Me.Comune.Caption = "Comune"
        Me.Comune.FieldName = "Comune"
        Me.Comune.Name = "Comune"
        Me.Comune.Visible = True
        Me.Comune.VisibleIndex = 3
        Me.Comune.Width = 101
        '
        'Provincia
        '
        Me.Provincia.Caption = "Pr"
        Me.Provincia.FieldName = "Provincia"
        Me.Provincia.Name = "Provincia"
        Me.Provincia.Visible = True
        Me.Provincia.VisibleIndex = 4
        Me.Provincia.Width = 26
        '
        'NumPrime
        '
        Me.NumPrime.AppearanceCell.Options.UseTextOptions = True
        Me.NumPrime.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NumPrime.AppearanceHeader.Options.UseTextOptions = True
        Me.NumPrime.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NumPrime.Caption = "Classi 1"
        Me.NumPrime.FieldName = "NumPrime"
        Me.NumPrime.Name = "NumPrime"
        Me.NumPrime.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "NumPrime", "Tot.{0}")})
        Me.NumPrime.Visible = True
        Me.NumPrime.VisibleIndex = 5
        Me.NumPrime.Width = 50
        '
        'NumAlunni
        '
        Me.NumAlunni.AppearanceCell.Options.UseTextOptions = True
        Me.NumAlunni.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NumAlunni.AppearanceHeader.Options.UseTextOptions = True
        Me.NumAlunni.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NumAlunni.Caption = "Alunni"
        Me.NumAlunni.FieldName = "NumAlunni"
        Me.NumAlunni.Name = "NumAlunni"
        Me.NumAlunni.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "NumAlunni", "Tot.{0}")})
        Me.NumAlunni.Visible = True
        Me.NumAlunni.VisibleIndex = 6
        Me.NumAlunni.Width = 50
        '
        'ToolTipController1
        '
        Me.ToolTipController1.Rounded = True
        Me.ToolTipController1.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        'txtTotK1Alunni
        '
        Me.txtTotK1Alunni.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotK1Alunni.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotK1Alunni.Location = New System.Drawing.Point(499, 27)
        Me.txtTotK1Alunni.Name = "txtTotK1Alunni"
        Me.txtTotK1Alunni.ReadOnly = True
        Me.txtTotK1Alunni.Size = New System.Drawing.Size(45, 22)
        ToolTipItem1.Text = "Totale Alunni in classi Prime"
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.ToolTipController1.SetSuperTip(Me.txtTotK1Alunni, SuperToolTip1)
        Me.txtTotK1Alunni.TabIndex = 23
        Me.txtTotK1Alunni.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotMMAlunni
        '
        Me.txtTotMMAlunni.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotMMAlunni.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotMMAlunni.Location = New System.Drawing.Point(403, 27)
        Me.txtTotMMAlunni.Name = "txtTotMMAlunni"
        Me.txtTotMMAlunni.ReadOnly = True
        Me.txtTotMMAlunni.Size = New System.Drawing.Size(45, 22)
        ToolTipItem2.Text = "Totale Alunni in classi Prime"
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.ToolTipController1.SetSuperTip(Me.txtTotMMAlunni, SuperToolTip2)
        Me.txtTotMMAlunni.TabIndex = 22
        Me.txtTotMMAlunni.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotEEAlunni
        '
        Me.txtTotEEAlunni.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotEEAlunni.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotEEAlunni.Location = New System.Drawing.Point(206, 27)
        Me.txtTotEEAlunni.Name = "txtTotEEAlunni"
        Me.txtTotEEAlunni.ReadOnly = True
        Me.txtTotEEAlunni.Size = New System.Drawing.Size(45, 22)
        ToolTipItem3.Text = "Totale Alunni in classi Prime"
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.ToolTipController1.SetSuperTip(Me.txtTotEEAlunni, SuperToolTip3)
        Me.txtTotEEAlunni.TabIndex = 21
        Me.txtTotEEAlunni.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotK1
        '
        Me.txtTotK1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotK1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotK1.Location = New System.Drawing.Point(452, 27)
        Me.txtTotK1.Name = "txtTotK1"
        Me.txtTotK1.ReadOnly = True
        Me.txtTotK1.Size = New System.Drawing.Size(45, 22)
        ToolTipItem4.Text = "Totale Classi Prime "
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.ToolTipController1.SetSuperTip(Me.txtTotK1, SuperToolTip4)
        Me.txtTotK1.TabIndex = 20
        Me.txtTotK1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotMM
        '
        Me.txtTotMM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotMM.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotMM.Location = New System.Drawing.Point(356, 27)
        Me.txtTotMM.Name = "txtTotMM"
        Me.txtTotMM.ReadOnly = True
        Me.txtTotMM.Size = New System.Drawing.Size(45, 22)
        ToolTipItem5.Text = "Totale Classi Prime "
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.ToolTipController1.SetSuperTip(Me.txtTotMM, SuperToolTip5)
        Me.txtTotMM.TabIndex = 19
        Me.txtTotMM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotEE
        '
        Me.txtTotEE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotEE.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotEE.Location = New System.Drawing.Point(159, 27)
        Me.txtTotEE.Name = "txtTotEE"
        Me.txtTotEE.ReadOnly = True
        Me.txtTotEE.Size = New System.Drawing.Size(45, 22)
        ToolTipItem6.Text = "Totale Classi Prime "
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.ToolTipController1.SetSuperTip(Me.txtTotEE, SuperToolTip6)
        Me.txtTotEE.TabIndex = 18
        Me.txtTotEE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotEE4
        '
        Me.txtTotEE4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotEE4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotEE4.Location = New System.Drawing.Point(257, 27)
        Me.txtTotEE4.Name = "txtTotEE4"
        Me.txtTotEE4.ReadOnly = True
        Me.txtTotEE4.Size = New System.Drawing.Size(45, 22)
        ToolTipItem7.Text = "Totale Classi Quarte"
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.ToolTipController1.SetSuperTip(Me.txtTotEE4, SuperToolTip7)
        Me.txtTotEE4.TabIndex = 24
        Me.txtTotEE4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotEE4Alunni
        '
        Me.txtTotEE4Alunni.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotEE4Alunni.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotEE4Alunni.Location = New System.Drawing.Point(306, 27)
        Me.txtTotEE4Alunni.Name = "txtTotEE4Alunni"
        Me.txtTotEE4Alunni.ReadOnly = True
        Me.txtTotEE4Alunni.Size = New System.Drawing.Size(45, 22)
        ToolTipItem8.Text = "Totale Alunni in classi Quarte"
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.ToolTipController1.SetSuperTip(Me.txtTotEE4Alunni, SuperToolTip8)
        Me.txtTotEE4Alunni.TabIndex = 25
        Me.txtTotEE4Alunni.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTot3K1
        '
        Me.txtTot3K1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTot3K1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTot3K1.Location = New System.Drawing.Point(550, 27)
        Me.txtTot3K1.Name = "txtTot3K1"
        Me.txtTot3K1.ReadOnly = True
        Me.txtTot3K1.Size = New System.Drawing.Size(45, 22)
        ToolTipItem9.Text = "Totale Classi Terze"
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.ToolTipController1.SetSuperTip(Me.txtTot3K1, SuperToolTip9)
        Me.txtTot3K1.TabIndex = 26
        Me.txtTot3K1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTotK13Alunni
        '
        Me.txtTotK13Alunni.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotK13Alunni.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotK13Alunni.Location = New System.Drawing.Point(597, 27)
        Me.txtTotK13Alunni.Name = "txtTotK13Alunni"
        Me.txtTotK13Alunni.ReadOnly = True
        Me.txtTotK13Alunni.Size = New System.Drawing.Size(45, 22)
        ToolTipItem10.Text = "Totale Alunni in classi Terze"
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.ToolTipController1.SetSuperTip(Me.txtTotK13Alunni, SuperToolTip10)
        Me.txtTotK13Alunni.TabIndex = 27
        Me.txtTotK13Alunni.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnAddScuoleNonAssociate
        '
        Me.btnAddScuoleNonAssociate.Location = New System.Drawing.Point(221, 0)
        Me.btnAddScuoleNonAssociate.Name = "btnAddScuoleNonAssociate"
        Me.btnAddScuoleNonAssociate.Size = New System.Drawing.Size(186, 21)
        Me.btnAddScuoleNonAssociate.TabIndex = 2
        Me.btnAddScuoleNonAssociate.Text = "Aggiungi Scuole Selezionate"
        Me.btnAddScuoleNonAssociate.UseVisualStyleBackColor = True
        '
        'txtRigheSelezionate
        '
        Me.txtRigheSelezionate.Location = New System.Drawing.Point(734, 17)
        Me.txtRigheSelezionate.Name = "txtRigheSelezionate"
        Me.txtRigheSelezionate.Size = New System.Drawing.Size(77, 20)
        Me.txtRigheSelezionate.TabIndex = 60
        Me.txtRigheSelezionate.Visible = False
        '
        'lblSelezione
        '
        Me.lblSelezione.BackColor = System.Drawing.Color.White
        Me.lblSelezione.Location = New System.Drawing.Point(817, 17)
        Me.lblSelezione.Name = "lblSelezione"
        Me.lblSelezione.Size = New System.Drawing.Size(40, 21)
        Me.lblSelezione.TabIndex = 59
        Me.lblSelezione.Visible = False
        '
        'grpAgente
        '
        Me.grpAgente.Controls.Add(Me.cmbAgenti)
        Me.grpAgente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAgente.ForeColor = System.Drawing.Color.Maroon
        Me.grpAgente.Location = New System.Drawing.Point(0, 0)
        Me.grpAgente.Name = "grpAgente"
        Me.grpAgente.Size = New System.Drawing.Size(381, 51)
        Me.grpAgente.TabIndex = 1
        Me.grpAgente.TabStop = False
        Me.grpAgente.Text = "Seleziona Agente"
        '
        'cmbAgenti
        '
        Me.cmbAgenti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAgenti.FormattingEnabled = True
        Me.cmbAgenti.Location = New System.Drawing.Point(9, 18)
        Me.cmbAgenti.Name = "cmbAgenti"
        Me.cmbAgenti.Size = New System.Drawing.Size(363, 21)
        Me.cmbAgenti.TabIndex = 3
        '
        'grpPulsanti
        '
        Me.grpPulsanti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPulsanti.Controls.Add(Me.btnStampaDettaglio)
        Me.grpPulsanti.Controls.Add(Me.lblSelezioneDaEliminare)
        Me.grpPulsanti.Controls.Add(Me.txtRigheDaEliminare)
        Me.grpPulsanti.Controls.Add(Me.txtRigheSelezionate)
        Me.grpPulsanti.Controls.Add(Me.btnEsci)
        Me.grpPulsanti.Controls.Add(Me.lblSelezione)
        Me.grpPulsanti.Controls.Add(Me.btnNuovo)
        Me.grpPulsanti.Controls.Add(Me.btnStampa)
        Me.grpPulsanti.Controls.Add(Me.btnEliminaAgente)
        Me.grpPulsanti.Location = New System.Drawing.Point(0, 673)
        Me.grpPulsanti.Name = "grpPulsanti"
        Me.grpPulsanti.Size = New System.Drawing.Size(1098, 57)
        Me.grpPulsanti.TabIndex = 2
        Me.grpPulsanti.TabStop = False
        '
        'btnStampaDettaglio
        '
        Me.btnStampaDettaglio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampaDettaglio.Image = My.Resources.Resources.printer32
        Me.btnStampaDettaglio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStampaDettaglio.Location = New System.Drawing.Point(262, 13)
        Me.btnStampaDettaglio.Name = "btnStampaDettaglio"
        Me.btnStampaDettaglio.Size = New System.Drawing.Size(144, 40)
        Me.btnStampaDettaglio.TabIndex = 63
        Me.btnStampaDettaglio.Text = "Stampa Zona con dettaglio editori"
        Me.btnStampaDettaglio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStampaDettaglio.UseVisualStyleBackColor = True
        '
        'lblSelezioneDaEliminare
        '
        Me.lblSelezioneDaEliminare.BackColor = System.Drawing.Color.White
        Me.lblSelezioneDaEliminare.Location = New System.Drawing.Point(142, 20)
        Me.lblSelezioneDaEliminare.Name = "lblSelezioneDaEliminare"
        Me.lblSelezioneDaEliminare.Size = New System.Drawing.Size(40, 21)
        Me.lblSelezioneDaEliminare.TabIndex = 62
        Me.lblSelezioneDaEliminare.Visible = False
        '
        'txtRigheDaEliminare
        '
        Me.txtRigheDaEliminare.Location = New System.Drawing.Point(129, 13)
        Me.txtRigheDaEliminare.Name = "txtRigheDaEliminare"
        Me.txtRigheDaEliminare.Size = New System.Drawing.Size(77, 20)
        Me.txtRigheDaEliminare.TabIndex = 61
        Me.txtRigheDaEliminare.Visible = False
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = My.Resources.Resources.Close_window32
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(914, 13)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(130, 40)
        Me.btnEsci.TabIndex = 9
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'btnNuovo
        '
        Me.btnNuovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovo.Image = My.Resources.Resources.refresh32
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Location = New System.Drawing.Point(553, 13)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(130, 40)
        Me.btnNuovo.TabIndex = 8
        Me.btnNuovo.Text = "Azzera Campi"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = True
        '
        'btnStampa
        '
        Me.btnStampa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampa.Image = My.Resources.Resources.printer32
        Me.btnStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStampa.Location = New System.Drawing.Point(412, 13)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(130, 40)
        Me.btnStampa.TabIndex = 7
        Me.btnStampa.Text = "Stampa Zona"
        Me.btnStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStampa.UseVisualStyleBackColor = True
        '
        'btnEliminaAgente
        '
        Me.btnEliminaAgente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEliminaAgente.Image = My.Resources.Resources.delete32
        Me.btnEliminaAgente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEliminaAgente.Location = New System.Drawing.Point(6, 13)
        Me.btnEliminaAgente.Name = "btnEliminaAgente"
        Me.btnEliminaAgente.Size = New System.Drawing.Size(130, 40)
        Me.btnEliminaAgente.TabIndex = 5
        Me.btnEliminaAgente.Text = "        Elimina Agente"
        Me.btnEliminaAgente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEliminaAgente.UseVisualStyleBackColor = True
        '
        'grpScuoleOn
        '
        Me.grpScuoleOn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpScuoleOn.Controls.Add(Me.gridScuoleAgente)
        Me.grpScuoleOn.Controls.Add(Me.btnRimuoviAssociate)
        Me.grpScuoleOn.Location = New System.Drawing.Point(6, 58)
        Me.grpScuoleOn.Name = "grpScuoleOn"
        Me.grpScuoleOn.Size = New System.Drawing.Size(474, 614)
        Me.grpScuoleOn.TabIndex = 2
        Me.grpScuoleOn.Text = "Elenco Scuole associate"
        '
        'gridScuoleAgente
        '
        Me.gridScuoleAgente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridScuoleAgente.Location = New System.Drawing.Point(2, 21)
        Me.gridScuoleAgente.MainView = Me.grdScuoleAgente
        Me.gridScuoleAgente.Name = "gridScuoleAgente"
        Me.gridScuoleAgente.Size = New System.Drawing.Size(470, 591)
        Me.gridScuoleAgente.TabIndex = 59
        Me.gridScuoleAgente.ToolTipController = Me.ToolTipController1
        Me.gridScuoleAgente.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdScuoleAgente})
        '
        'grdScuoleAgente
        '
        Me.grdScuoleAgente.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grdScuoleAgente.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.grdScuoleAgente.Appearance.FocusedRow.Options.UseBackColor = True
        Me.grdScuoleAgente.Appearance.FocusedRow.Options.UseForeColor = True
        Me.grdScuoleAgente.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grdScuoleAgente.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.grdScuoleAgente.Appearance.SelectedRow.Options.UseBackColor = True
        Me.grdScuoleAgente.Appearance.SelectedRow.Options.UseForeColor = True
        Me.grdScuoleAgente.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.Editori})
        StyleFormatCondition2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition2.Appearance.ForeColor = System.Drawing.Color.Red
        StyleFormatCondition2.Appearance.Options.UseFont = True
        StyleFormatCondition2.Appearance.Options.UseForeColor = True
        StyleFormatCondition2.ApplyToRow = True
        StyleFormatCondition2.Column = Me.Editori
        StyleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition2.Value1 = "P"
        Me.grdScuoleAgente.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition2})
        Me.grdScuoleAgente.GridControl = Me.gridScuoleAgente
        Me.grdScuoleAgente.GroupPanelText = "Trascinare colonna per eseguire raggruppamento"
        Me.grdScuoleAgente.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.None, Nothing, Me.GridColumn1, "")})
        Me.grdScuoleAgente.Name = "grdScuoleAgente"
        Me.grdScuoleAgente.OptionsBehavior.Editable = False
        Me.grdScuoleAgente.OptionsDetail.EnableDetailToolTip = True
        Me.grdScuoleAgente.OptionsSelection.MultiSelect = True
        Me.grdScuoleAgente.OptionsView.EnableAppearanceEvenRow = True
        Me.grdScuoleAgente.OptionsView.EnableAppearanceOddRow = True
        Me.grdScuoleAgente.OptionsView.ShowAutoFilterRow = True
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Cod.Sede"
        Me.GridColumn1.FieldName = "CodSede"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Codice"
        Me.GridColumn2.FieldName = "CodScuola"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count)})
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Nome Scuola"
        Me.GridColumn3.FieldName = "NomeScuola"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 169
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Comune"
        Me.GridColumn4.FieldName = "Comune"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        Me.GridColumn4.Width = 101
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Pr"
        Me.GridColumn5.FieldName = "Provincia"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 4
        Me.GridColumn5.Width = 26
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn6.Caption = "Classi 1"
        Me.GridColumn6.FieldName = "NumPrime"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Width = 50
        '
        'GridColumn7
        '
        Me.GridColumn7.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn7.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn7.Caption = "Alunni"
        Me.GridColumn7.FieldName = "NumAlunni"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Width = 50
        '
        'btnRimuoviAssociate
        '
        Me.btnRimuoviAssociate.Location = New System.Drawing.Point(256, 0)
        Me.btnRimuoviAssociate.Name = "btnRimuoviAssociate"
        Me.btnRimuoviAssociate.Size = New System.Drawing.Size(183, 22)
        Me.btnRimuoviAssociate.TabIndex = 3
        Me.btnRimuoviAssociate.Text = "Rimuovi Scuole Selezionate"
        Me.btnRimuoviAssociate.UseVisualStyleBackColor = True
        '
        'grpTotali
        '
        Me.grpTotali.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTotali.Controls.Add(Me.txtTotK13Alunni)
        Me.grpTotali.Controls.Add(Me.txtTot3K1)
        Me.grpTotali.Controls.Add(Me.txtTotEE4Alunni)
        Me.grpTotali.Controls.Add(Me.txtTotEE4)
        Me.grpTotali.Controls.Add(Me.txtTotK1Alunni)
        Me.grpTotali.Controls.Add(Me.txtTotMMAlunni)
        Me.grpTotali.Controls.Add(Me.txtTotEEAlunni)
        Me.grpTotali.Controls.Add(Me.txtTotK1)
        Me.grpTotali.Controls.Add(Me.txtTotMM)
        Me.grpTotali.Controls.Add(Me.txtTotEE)
        Me.grpTotali.Controls.Add(Me.Label4)
        Me.grpTotali.Controls.Add(Me.Label3)
        Me.grpTotali.Controls.Add(Me.Label2)
        Me.grpTotali.Controls.Add(Me.Label1)
        Me.grpTotali.Location = New System.Drawing.Point(387, 0)
        Me.grpTotali.Name = "grpTotali"
        Me.grpTotali.Size = New System.Drawing.Size(705, 51)
        Me.grpTotali.TabIndex = 3
        Me.grpTotali.TabStop = False
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(452, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(189, 15)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "K1"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(356, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 14)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "MM"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(159, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(192, 14)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "EE"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(6, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Totali Prime Classi/Alunni"
        '
        'XfrmAssociazioneAgenteScuola
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1098, 730)
        Me.Controls.Add(Me.grpTotali)
        Me.Controls.Add(Me.grpPulsanti)
        Me.Controls.Add(Me.grpAgente)
        Me.Controls.Add(Me.grpScuoleOn)
        Me.Controls.Add(Me.grpScuoleOff)
        Me.Controls.Add(Me.pnlFiltro)
        Me.KeyPreview = True
        Me.Name = "XfrmAssociazioneAgenteScuola"
        Me.Text = "Associazione Zona Agente per Scuola"
        Me.pnlFiltro.ResumeLayout(False)
        CType(Me.rdTipoScuole.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpScuoleOff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpScuoleOff.ResumeLayout(False)
        CType(Me.grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAgente.ResumeLayout(False)
        Me.grpPulsanti.ResumeLayout(False)
        Me.grpPulsanti.PerformLayout()
        CType(Me.grpScuoleOn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpScuoleOn.ResumeLayout(False)
        CType(Me.gridScuoleAgente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdScuoleAgente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTotali.ResumeLayout(False)
        Me.grpTotali.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpAgente As System.Windows.Forms.GroupBox
    Friend WithEvents grpPulsanti As System.Windows.Forms.GroupBox
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents btnEliminaAgente As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnFiltraScuole As System.Windows.Forms.Button
    Friend WithEvents lblFiltroAttivo As System.Windows.Forms.Label
    Friend WithEvents grpScuoleOff As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnAddScuoleNonAssociate As System.Windows.Forms.Button
    Friend WithEvents pnlFiltro As System.Windows.Forms.Panel
    Friend WithEvents grpScuoleOn As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnRimuoviAssociate As System.Windows.Forms.Button
    Friend WithEvents grid As DevExpress.XtraGrid.GridControl
    Friend WithEvents grd As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CodSede As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CodScuola As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NomeScuola As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Comune As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Provincia As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtRigheSelezionate As System.Windows.Forms.TextBox
    Friend WithEvents lblSelezione As System.Windows.Forms.Label
    Friend WithEvents NumPrime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NumAlunni As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gridScuoleAgente As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdScuoleAgente As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lblSelezioneDaEliminare As System.Windows.Forms.Label
    Friend WithEvents txtRigheDaEliminare As System.Windows.Forms.TextBox
    Friend WithEvents Editori As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Editori_2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents grpTotali As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotK1Alunni As System.Windows.Forms.TextBox
    Friend WithEvents txtTotMMAlunni As System.Windows.Forms.TextBox
    Friend WithEvents txtTotEEAlunni As System.Windows.Forms.TextBox
    Friend WithEvents txtTotK1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotMM As System.Windows.Forms.TextBox
    Friend WithEvents txtTotEE As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbAgenti As System.Windows.Forms.ComboBox
    Friend WithEvents txtTotEE4Alunni As System.Windows.Forms.TextBox
    Friend WithEvents txtTotEE4 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotK13Alunni As System.Windows.Forms.TextBox
    Friend WithEvents txtTot3K1 As System.Windows.Forms.TextBox
    Friend WithEvents rdTipoScuole As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents btnStampaDettaglio As System.Windows.Forms.Button
End Class
