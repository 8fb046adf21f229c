<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmLicenzavb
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XfrmLicenzavb))
        Me.grpAgenzia = New System.Windows.Forms.GroupBox()
        Me.txtNuovaAgenzia = New System.Windows.Forms.TextBox()
        Me.btn_soci = New System.Windows.Forms.Button()
        Me.lbl_sel_provincia = New System.Windows.Forms.Label()
        Me.txt_agenzia = New System.Windows.Forms.TextBox()
        Me.lbl_Provincia = New System.Windows.Forms.Label()
        Me.lbl_nsoci = New System.Windows.Forms.Label()
        Me.grd_distr = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.editore = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.provincia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ee = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.mm = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ss = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btn_agenzia = New System.Windows.Forms.Button()
        Me.cmbregioni = New System.Windows.Forms.ComboBox()
        Me.cmbprovince = New System.Windows.Forms.ComboBox()
        Me.txt_regione = New System.Windows.Forms.TextBox()
        Me.txt_provincia = New System.Windows.Forms.TextBox()
        Me.txt_editore = New System.Windows.Forms.TextBox()
        Me.txt_ss = New System.Windows.Forms.TextBox()
        Me.txt_mm = New System.Windows.Forms.TextBox()
        Me.txt_ee = New System.Windows.Forms.TextBox()
        Me.cmbss = New System.Windows.Forms.ComboBox()
        Me.cmbmm = New System.Windows.Forms.ComboBox()
        Me.cmbee = New System.Windows.Forms.ComboBox()
        Me.lbl_soci = New System.Windows.Forms.Label()
        Me.lbl_selezione = New System.Windows.Forms.Label()
        Me.btn_canc = New System.Windows.Forms.Button()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.lkedit = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.grdEditore = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grpNote = New System.Windows.Forms.GroupBox()
        Me.txt_note2 = New System.Windows.Forms.TextBox()
        Me.txt_note1 = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtNomeComputer = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_CodFiscale = New System.Windows.Forms.TextBox()
        Me.pnl_distretti = New System.Windows.Forms.Panel()
        Me.lbl_d = New System.Windows.Forms.Label()
        Me.txt_d20 = New System.Windows.Forms.TextBox()
        Me.txt_d19 = New System.Windows.Forms.TextBox()
        Me.txt_d18 = New System.Windows.Forms.TextBox()
        Me.txt_d17 = New System.Windows.Forms.TextBox()
        Me.txt_d16 = New System.Windows.Forms.TextBox()
        Me.txt_d15 = New System.Windows.Forms.TextBox()
        Me.txt_d14 = New System.Windows.Forms.TextBox()
        Me.txt_d13 = New System.Windows.Forms.TextBox()
        Me.txt_d12 = New System.Windows.Forms.TextBox()
        Me.txt_d11 = New System.Windows.Forms.TextBox()
        Me.txt_d10 = New System.Windows.Forms.TextBox()
        Me.txt_d9 = New System.Windows.Forms.TextBox()
        Me.txt_d8 = New System.Windows.Forms.TextBox()
        Me.txt_d7 = New System.Windows.Forms.TextBox()
        Me.txt_d6 = New System.Windows.Forms.TextBox()
        Me.txt_d5 = New System.Windows.Forms.TextBox()
        Me.txt_d4 = New System.Windows.Forms.TextBox()
        Me.txt_d3 = New System.Windows.Forms.TextBox()
        Me.txt_d2 = New System.Windows.Forms.TextBox()
        Me.txt_d1 = New System.Windows.Forms.TextBox()
        Me.txt_piva = New System.Windows.Forms.TextBox()
        Me.lbl_piva = New System.Windows.Forms.Label()
        Me.lbl_key = New System.Windows.Forms.Label()
        Me.txt_key = New System.Windows.Forms.TextBox()
        Me.txt_utente = New System.Windows.Forms.TextBox()
        Me.lbl_utente = New System.Windows.Forms.Label()
        Me.txt_codice = New System.Windows.Forms.TextBox()
        Me.lbl_codice = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Btn_exit = New System.Windows.Forms.Button()
        Me.btn_salva_esci = New System.Windows.Forms.Button()
        Me.btn_print = New System.Windows.Forms.Button()
        Me.btn_attiva = New System.Windows.Forms.Button()
        Me.btn_gestione_sub = New System.Windows.Forms.Button()
        Me.lbl_assistenza1 = New System.Windows.Forms.Label()
        Me.lbl_assistenza2 = New System.Windows.Forms.Label()
        Me.grpAgente = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbSubAgenti = New System.Windows.Forms.ComboBox()
        Me.grpAgenzia.SuspendLayout()
        CType(Me.grd_distr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lkedit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNote.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.pnl_distretti.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.grpAgente.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpAgenzia
        '
        Me.grpAgenzia.Controls.Add(Me.txtNuovaAgenzia)
        Me.grpAgenzia.Controls.Add(Me.btn_soci)
        Me.grpAgenzia.Controls.Add(Me.lbl_sel_provincia)
        Me.grpAgenzia.Controls.Add(Me.txt_agenzia)
        Me.grpAgenzia.Controls.Add(Me.lbl_Provincia)
        Me.grpAgenzia.Controls.Add(Me.lbl_nsoci)
        Me.grpAgenzia.Controls.Add(Me.grd_distr)
        Me.grpAgenzia.Controls.Add(Me.btn_agenzia)
        Me.grpAgenzia.Controls.Add(Me.cmbregioni)
        Me.grpAgenzia.Controls.Add(Me.cmbprovince)
        Me.grpAgenzia.Controls.Add(Me.txt_regione)
        Me.grpAgenzia.Controls.Add(Me.txt_provincia)
        Me.grpAgenzia.Controls.Add(Me.txt_editore)
        Me.grpAgenzia.Controls.Add(Me.txt_ss)
        Me.grpAgenzia.Controls.Add(Me.txt_mm)
        Me.grpAgenzia.Controls.Add(Me.txt_ee)
        Me.grpAgenzia.Controls.Add(Me.cmbss)
        Me.grpAgenzia.Controls.Add(Me.cmbmm)
        Me.grpAgenzia.Controls.Add(Me.cmbee)
        Me.grpAgenzia.Controls.Add(Me.lbl_soci)
        Me.grpAgenzia.Controls.Add(Me.lbl_selezione)
        Me.grpAgenzia.Controls.Add(Me.btn_canc)
        Me.grpAgenzia.Controls.Add(Me.btn_ok)
        Me.grpAgenzia.Controls.Add(Me.lkedit)
        Me.grpAgenzia.ForeColor = System.Drawing.Color.Maroon
        Me.grpAgenzia.Location = New System.Drawing.Point(0, 4)
        Me.grpAgenzia.Name = "grpAgenzia"
        Me.grpAgenzia.Size = New System.Drawing.Size(768, 316)
        Me.grpAgenzia.TabIndex = 0
        Me.grpAgenzia.TabStop = False
        Me.grpAgenzia.Text = "Dati relativi all'utilizzatore"
        '
        'txtNuovaAgenzia
        '
        Me.txtNuovaAgenzia.Location = New System.Drawing.Point(164, 45)
        Me.txtNuovaAgenzia.MaxLength = 70
        Me.txtNuovaAgenzia.Name = "txtNuovaAgenzia"
        Me.txtNuovaAgenzia.Size = New System.Drawing.Size(414, 21)
        Me.txtNuovaAgenzia.TabIndex = 28
        Me.txtNuovaAgenzia.Visible = False
        '
        'btn_soci
        '
        Me.btn_soci.ForeColor = System.Drawing.Color.Black
        Me.btn_soci.Image = CType(resources.GetObject("btn_soci.Image"), System.Drawing.Image)
        Me.btn_soci.Location = New System.Drawing.Point(720, 16)
        Me.btn_soci.Name = "btn_soci"
        Me.btn_soci.Size = New System.Drawing.Size(41, 41)
        Me.btn_soci.TabIndex = 26
        Me.btn_soci.UseVisualStyleBackColor = True
        '
        'lbl_sel_provincia
        '
        Me.lbl_sel_provincia.AutoSize = True
        Me.lbl_sel_provincia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_sel_provincia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_sel_provincia.Location = New System.Drawing.Point(257, 246)
        Me.lbl_sel_provincia.Name = "lbl_sel_provincia"
        Me.lbl_sel_provincia.Size = New System.Drawing.Size(226, 15)
        Me.lbl_sel_provincia.TabIndex = 24
        Me.lbl_sel_provincia.Text = "Seleziona le province per le quali hai mandato"
        '
        'txt_agenzia
        '
        Me.txt_agenzia.Location = New System.Drawing.Point(164, 18)
        Me.txt_agenzia.MaxLength = 70
        Me.txt_agenzia.Name = "txt_agenzia"
        Me.txt_agenzia.ReadOnly = True
        Me.txt_agenzia.Size = New System.Drawing.Size(414, 21)
        Me.txt_agenzia.TabIndex = 25
        '
        'lbl_Provincia
        '
        Me.lbl_Provincia.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Provincia.ForeColor = System.Drawing.Color.Black
        Me.lbl_Provincia.Location = New System.Drawing.Point(597, 3)
        Me.lbl_Provincia.Name = "lbl_Provincia"
        Me.lbl_Provincia.Size = New System.Drawing.Size(10, 13)
        Me.lbl_Provincia.TabIndex = 24
        Me.lbl_Provincia.Text = " "
        Me.lbl_Provincia.Visible = False
        '
        'lbl_nsoci
        '
        Me.lbl_nsoci.BackColor = System.Drawing.Color.Aqua
        Me.lbl_nsoci.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_nsoci.ForeColor = System.Drawing.Color.Black
        Me.lbl_nsoci.Location = New System.Drawing.Point(666, 16)
        Me.lbl_nsoci.Name = "lbl_nsoci"
        Me.lbl_nsoci.Size = New System.Drawing.Size(43, 21)
        Me.lbl_nsoci.TabIndex = 23
        Me.lbl_nsoci.Text = " "
        Me.lbl_nsoci.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grd_distr
        '
        Me.grd_distr.Location = New System.Drawing.Point(9, 72)
        Me.grd_distr.MainView = Me.GridView1
        Me.grd_distr.Name = "grd_distr"
        Me.grd_distr.Size = New System.Drawing.Size(752, 170)
        Me.grd_distr.TabIndex = 21
        Me.grd_distr.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.editore, Me.provincia, Me.ee, Me.mm, Me.ss})
        Me.GridView1.GridControl = Me.grd_distr
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.editore, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'editore
        '
        Me.editore.Caption = "Editore"
        Me.editore.FieldName = "EDITORE"
        Me.editore.Name = "editore"
        Me.editore.Visible = True
        Me.editore.VisibleIndex = 0
        Me.editore.Width = 297
        '
        'provincia
        '
        Me.provincia.Caption = "Provincia"
        Me.provincia.FieldName = "Provincia"
        Me.provincia.Name = "provincia"
        Me.provincia.Visible = True
        Me.provincia.VisibleIndex = 1
        Me.provincia.Width = 248
        '
        'ee
        '
        Me.ee.AppearanceCell.Options.UseTextOptions = True
        Me.ee.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ee.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ee.AppearanceHeader.Options.UseTextOptions = True
        Me.ee.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ee.Caption = "EE"
        Me.ee.FieldName = "TipoScuolaEE"
        Me.ee.Name = "ee"
        Me.ee.Visible = True
        Me.ee.VisibleIndex = 2
        Me.ee.Width = 39
        '
        'mm
        '
        Me.mm.AppearanceCell.Options.UseTextOptions = True
        Me.mm.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mm.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.mm.AppearanceHeader.Options.UseTextOptions = True
        Me.mm.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.mm.Caption = "MM"
        Me.mm.FieldName = "TipoScuolaMM"
        Me.mm.Name = "mm"
        Me.mm.Visible = True
        Me.mm.VisibleIndex = 3
        Me.mm.Width = 39
        '
        'ss
        '
        Me.ss.AppearanceCell.Options.UseTextOptions = True
        Me.ss.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ss.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ss.AppearanceHeader.Options.UseTextOptions = True
        Me.ss.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ss.Caption = "SS"
        Me.ss.FieldName = "TipoScuolaSU"
        Me.ss.Name = "ss"
        Me.ss.Visible = True
        Me.ss.VisibleIndex = 4
        Me.ss.Width = 40
        '
        'btn_agenzia
        '
        Me.btn_agenzia.ForeColor = System.Drawing.Color.Black
        Me.btn_agenzia.Image = CType(resources.GetObject("btn_agenzia.Image"), System.Drawing.Image)
        Me.btn_agenzia.Location = New System.Drawing.Point(121, 18)
        Me.btn_agenzia.Name = "btn_agenzia"
        Me.btn_agenzia.Size = New System.Drawing.Size(41, 41)
        Me.btn_agenzia.TabIndex = 20
        Me.btn_agenzia.UseVisualStyleBackColor = True
        '
        'cmbregioni
        '
        Me.cmbregioni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbregioni.FormattingEnabled = True
        Me.cmbregioni.Location = New System.Drawing.Point(383, 286)
        Me.cmbregioni.Name = "cmbregioni"
        Me.cmbregioni.Size = New System.Drawing.Size(153, 21)
        Me.cmbregioni.TabIndex = 18
        '
        'cmbprovince
        '
        Me.cmbprovince.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbprovince.FormattingEnabled = True
        Me.cmbprovince.Location = New System.Drawing.Point(219, 286)
        Me.cmbprovince.Name = "cmbprovince"
        Me.cmbprovince.Size = New System.Drawing.Size(158, 21)
        Me.cmbprovince.TabIndex = 17
        '
        'txt_regione
        '
        Me.txt_regione.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.txt_regione.Location = New System.Drawing.Point(383, 265)
        Me.txt_regione.MaxLength = 7
        Me.txt_regione.Name = "txt_regione"
        Me.txt_regione.Size = New System.Drawing.Size(155, 21)
        Me.txt_regione.TabIndex = 15
        Me.txt_regione.Text = "Regione"
        Me.txt_regione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_provincia
        '
        Me.txt_provincia.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.txt_provincia.Location = New System.Drawing.Point(219, 265)
        Me.txt_provincia.MaxLength = 9
        Me.txt_provincia.Name = "txt_provincia"
        Me.txt_provincia.Size = New System.Drawing.Size(160, 21)
        Me.txt_provincia.TabIndex = 14
        Me.txt_provincia.Text = "Provincia"
        Me.txt_provincia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_editore
        '
        Me.txt_editore.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.txt_editore.Location = New System.Drawing.Point(3, 265)
        Me.txt_editore.MaxLength = 7
        Me.txt_editore.Name = "txt_editore"
        Me.txt_editore.Size = New System.Drawing.Size(214, 21)
        Me.txt_editore.TabIndex = 13
        Me.txt_editore.Text = "Editore"
        Me.txt_editore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_ss
        '
        Me.txt_ss.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.txt_ss.Location = New System.Drawing.Point(624, 265)
        Me.txt_ss.Name = "txt_ss"
        Me.txt_ss.Size = New System.Drawing.Size(35, 21)
        Me.txt_ss.TabIndex = 11
        Me.txt_ss.Text = "SS"
        Me.txt_ss.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_mm
        '
        Me.txt_mm.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.txt_mm.Location = New System.Drawing.Point(584, 265)
        Me.txt_mm.Name = "txt_mm"
        Me.txt_mm.Size = New System.Drawing.Size(35, 21)
        Me.txt_mm.TabIndex = 10
        Me.txt_mm.Text = "MM"
        Me.txt_mm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_ee
        '
        Me.txt_ee.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.txt_ee.Location = New System.Drawing.Point(543, 265)
        Me.txt_ee.MaxLength = 2
        Me.txt_ee.Name = "txt_ee"
        Me.txt_ee.Size = New System.Drawing.Size(35, 21)
        Me.txt_ee.TabIndex = 9
        Me.txt_ee.Text = "EE"
        Me.txt_ee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbss
        '
        Me.cmbss.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbss.FormattingEnabled = True
        Me.cmbss.Items.AddRange(New Object() {"S", "N"})
        Me.cmbss.Location = New System.Drawing.Point(623, 286)
        Me.cmbss.Name = "cmbss"
        Me.cmbss.Size = New System.Drawing.Size(35, 21)
        Me.cmbss.TabIndex = 8
        '
        'cmbmm
        '
        Me.cmbmm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbmm.FormattingEnabled = True
        Me.cmbmm.Items.AddRange(New Object() {"S", "N"})
        Me.cmbmm.Location = New System.Drawing.Point(584, 286)
        Me.cmbmm.Name = "cmbmm"
        Me.cmbmm.Size = New System.Drawing.Size(35, 21)
        Me.cmbmm.TabIndex = 7
        '
        'cmbee
        '
        Me.cmbee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbee.FormattingEnabled = True
        Me.cmbee.Items.AddRange(New Object() {"S", "N"})
        Me.cmbee.Location = New System.Drawing.Point(543, 286)
        Me.cmbee.Name = "cmbee"
        Me.cmbee.Size = New System.Drawing.Size(35, 21)
        Me.cmbee.TabIndex = 6
        '
        'lbl_soci
        '
        Me.lbl_soci.AutoSize = True
        Me.lbl_soci.ForeColor = System.Drawing.Color.Black
        Me.lbl_soci.Location = New System.Drawing.Point(581, 21)
        Me.lbl_soci.Name = "lbl_soci"
        Me.lbl_soci.Size = New System.Drawing.Size(82, 13)
        Me.lbl_soci.TabIndex = 3
        Me.lbl_soci.Text = "N° Soci Agenzia"
        '
        'lbl_selezione
        '
        Me.lbl_selezione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_selezione.ForeColor = System.Drawing.Color.Black
        Me.lbl_selezione.Location = New System.Drawing.Point(6, 20)
        Me.lbl_selezione.Name = "lbl_selezione"
        Me.lbl_selezione.Size = New System.Drawing.Size(112, 18)
        Me.lbl_selezione.TabIndex = 2
        Me.lbl_selezione.Text = "Agenzia selezionata: "
        '
        'btn_canc
        '
        Me.btn_canc.ForeColor = System.Drawing.Color.Black
        Me.btn_canc.Location = New System.Drawing.Point(686, 284)
        Me.btn_canc.Name = "btn_canc"
        Me.btn_canc.Size = New System.Drawing.Size(75, 23)
        Me.btn_canc.TabIndex = 1
        Me.btn_canc.Text = "Cancella"
        Me.btn_canc.UseVisualStyleBackColor = True
        '
        'btn_ok
        '
        Me.btn_ok.ForeColor = System.Drawing.Color.Black
        Me.btn_ok.Location = New System.Drawing.Point(686, 258)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(75, 23)
        Me.btn_ok.TabIndex = 0
        Me.btn_ok.Text = "Conferma"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'lkedit
        '
        Me.lkedit.EditValue = "0"
        Me.lkedit.Location = New System.Drawing.Point(4, 286)
        Me.lkedit.Name = "lkedit"
        Me.lkedit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lkedit.Properties.NullText = "Selezionare Editore"
        Me.lkedit.Properties.NullValuePrompt = "Selezionare Editore"
        Me.lkedit.Properties.NullValuePromptShowForEmptyValue = True
        Me.lkedit.Properties.View = Me.GridLookUpEdit1View
        Me.lkedit.Size = New System.Drawing.Size(213, 20)
        Me.lkedit.TabIndex = 29
        '
        'GridLookUpEdit1View
        '
        Me.GridLookUpEdit1View.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.grdEditore})
        Me.GridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit1View.Name = "GridLookUpEdit1View"
        Me.GridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'grdEditore
        '
        Me.grdEditore.Caption = "Editore"
        Me.grdEditore.FieldName = "Editore"
        Me.grdEditore.Name = "grdEditore"
        Me.grdEditore.Visible = True
        Me.grdEditore.VisibleIndex = 0
        '
        'grpNote
        '
        Me.grpNote.Controls.Add(Me.txt_note2)
        Me.grpNote.Controls.Add(Me.txt_note1)
        Me.grpNote.Location = New System.Drawing.Point(0, 359)
        Me.grpNote.Name = "grpNote"
        Me.grpNote.Size = New System.Drawing.Size(657, 73)
        Me.grpNote.TabIndex = 0
        Me.grpNote.TabStop = False
        Me.grpNote.Text = "Note"
        '
        'txt_note2
        '
        Me.txt_note2.Location = New System.Drawing.Point(6, 46)
        Me.txt_note2.MaxLength = 100
        Me.txt_note2.Name = "txt_note2"
        Me.txt_note2.Size = New System.Drawing.Size(634, 21)
        Me.txt_note2.TabIndex = 1
        '
        'txt_note1
        '
        Me.txt_note1.Location = New System.Drawing.Point(6, 20)
        Me.txt_note1.MaxLength = 100
        Me.txt_note1.Name = "txt_note1"
        Me.txt_note1.Size = New System.Drawing.Size(634, 21)
        Me.txt_note1.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtNomeComputer)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.txt_CodFiscale)
        Me.GroupBox3.Controls.Add(Me.pnl_distretti)
        Me.GroupBox3.Controls.Add(Me.txt_piva)
        Me.GroupBox3.Controls.Add(Me.lbl_piva)
        Me.GroupBox3.Controls.Add(Me.lbl_key)
        Me.GroupBox3.Controls.Add(Me.txt_key)
        Me.GroupBox3.Controls.Add(Me.txt_utente)
        Me.GroupBox3.Controls.Add(Me.lbl_utente)
        Me.GroupBox3.Controls.Add(Me.txt_codice)
        Me.GroupBox3.Controls.Add(Me.lbl_codice)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(0, 430)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(657, 164)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Dati Licenza"
        Me.GroupBox3.UseCompatibleTextRendering = True
        '
        'txtNomeComputer
        '
        Me.txtNomeComputer.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.txtNomeComputer.Location = New System.Drawing.Point(327, 140)
        Me.txtNomeComputer.Name = "txtNomeComputer"
        Me.txtNomeComputer.Size = New System.Drawing.Size(313, 21)
        Me.txtNomeComputer.TabIndex = 36
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(328, 126)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Nome Computer"
        '
        'txt_CodFiscale
        '
        Me.txt_CodFiscale.Location = New System.Drawing.Point(328, 102)
        Me.txt_CodFiscale.MaxLength = 16
        Me.txt_CodFiscale.Name = "txt_CodFiscale"
        Me.txt_CodFiscale.Size = New System.Drawing.Size(312, 21)
        Me.txt_CodFiscale.TabIndex = 34
        '
        'pnl_distretti
        '
        Me.pnl_distretti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_distretti.Controls.Add(Me.lbl_d)
        Me.pnl_distretti.Controls.Add(Me.txt_d20)
        Me.pnl_distretti.Controls.Add(Me.txt_d19)
        Me.pnl_distretti.Controls.Add(Me.txt_d18)
        Me.pnl_distretti.Controls.Add(Me.txt_d17)
        Me.pnl_distretti.Controls.Add(Me.txt_d16)
        Me.pnl_distretti.Controls.Add(Me.txt_d15)
        Me.pnl_distretti.Controls.Add(Me.txt_d14)
        Me.pnl_distretti.Controls.Add(Me.txt_d13)
        Me.pnl_distretti.Controls.Add(Me.txt_d12)
        Me.pnl_distretti.Controls.Add(Me.txt_d11)
        Me.pnl_distretti.Controls.Add(Me.txt_d10)
        Me.pnl_distretti.Controls.Add(Me.txt_d9)
        Me.pnl_distretti.Controls.Add(Me.txt_d8)
        Me.pnl_distretti.Controls.Add(Me.txt_d7)
        Me.pnl_distretti.Controls.Add(Me.txt_d6)
        Me.pnl_distretti.Controls.Add(Me.txt_d5)
        Me.pnl_distretti.Controls.Add(Me.txt_d4)
        Me.pnl_distretti.Controls.Add(Me.txt_d3)
        Me.pnl_distretti.Controls.Add(Me.txt_d2)
        Me.pnl_distretti.Controls.Add(Me.txt_d1)
        Me.pnl_distretti.Location = New System.Drawing.Point(3, 60)
        Me.pnl_distretti.Name = "pnl_distretti"
        Me.pnl_distretti.Size = New System.Drawing.Size(316, 93)
        Me.pnl_distretti.TabIndex = 33
        '
        'lbl_d
        '
        Me.lbl_d.AutoSize = True
        Me.lbl_d.Location = New System.Drawing.Point(40, 0)
        Me.lbl_d.Name = "lbl_d"
        Me.lbl_d.Size = New System.Drawing.Size(236, 13)
        Me.lbl_d.TabIndex = 52
        Me.lbl_d.Text = "Spazio utile solo per mandati distrettuali"
        '
        'txt_d20
        '
        Me.txt_d20.Location = New System.Drawing.Point(117, 67)
        Me.txt_d20.MaxLength = 3
        Me.txt_d20.Name = "txt_d20"
        Me.txt_d20.Size = New System.Drawing.Size(31, 21)
        Me.txt_d20.TabIndex = 51
        '
        'txt_d19
        '
        Me.txt_d19.Location = New System.Drawing.Point(80, 67)
        Me.txt_d19.MaxLength = 3
        Me.txt_d19.Name = "txt_d19"
        Me.txt_d19.Size = New System.Drawing.Size(31, 21)
        Me.txt_d19.TabIndex = 50
        '
        'txt_d18
        '
        Me.txt_d18.Location = New System.Drawing.Point(43, 67)
        Me.txt_d18.MaxLength = 3
        Me.txt_d18.Name = "txt_d18"
        Me.txt_d18.Size = New System.Drawing.Size(31, 21)
        Me.txt_d18.TabIndex = 49
        '
        'txt_d17
        '
        Me.txt_d17.Location = New System.Drawing.Point(7, 67)
        Me.txt_d17.MaxLength = 3
        Me.txt_d17.Name = "txt_d17"
        Me.txt_d17.Size = New System.Drawing.Size(31, 21)
        Me.txt_d17.TabIndex = 48
        '
        'txt_d16
        '
        Me.txt_d16.Location = New System.Drawing.Point(266, 40)
        Me.txt_d16.MaxLength = 3
        Me.txt_d16.Name = "txt_d16"
        Me.txt_d16.Size = New System.Drawing.Size(31, 21)
        Me.txt_d16.TabIndex = 47
        '
        'txt_d15
        '
        Me.txt_d15.Location = New System.Drawing.Point(229, 40)
        Me.txt_d15.MaxLength = 3
        Me.txt_d15.Name = "txt_d15"
        Me.txt_d15.Size = New System.Drawing.Size(31, 21)
        Me.txt_d15.TabIndex = 46
        '
        'txt_d14
        '
        Me.txt_d14.Location = New System.Drawing.Point(192, 40)
        Me.txt_d14.MaxLength = 3
        Me.txt_d14.Name = "txt_d14"
        Me.txt_d14.Size = New System.Drawing.Size(31, 21)
        Me.txt_d14.TabIndex = 45
        '
        'txt_d13
        '
        Me.txt_d13.Location = New System.Drawing.Point(155, 40)
        Me.txt_d13.MaxLength = 3
        Me.txt_d13.Name = "txt_d13"
        Me.txt_d13.Size = New System.Drawing.Size(31, 21)
        Me.txt_d13.TabIndex = 44
        '
        'txt_d12
        '
        Me.txt_d12.Location = New System.Drawing.Point(118, 40)
        Me.txt_d12.MaxLength = 3
        Me.txt_d12.Name = "txt_d12"
        Me.txt_d12.Size = New System.Drawing.Size(31, 21)
        Me.txt_d12.TabIndex = 43
        '
        'txt_d11
        '
        Me.txt_d11.Location = New System.Drawing.Point(81, 40)
        Me.txt_d11.MaxLength = 3
        Me.txt_d11.Name = "txt_d11"
        Me.txt_d11.Size = New System.Drawing.Size(31, 21)
        Me.txt_d11.TabIndex = 42
        '
        'txt_d10
        '
        Me.txt_d10.Location = New System.Drawing.Point(45, 40)
        Me.txt_d10.MaxLength = 3
        Me.txt_d10.Name = "txt_d10"
        Me.txt_d10.Size = New System.Drawing.Size(31, 21)
        Me.txt_d10.TabIndex = 41
        '
        'txt_d9
        '
        Me.txt_d9.Location = New System.Drawing.Point(8, 40)
        Me.txt_d9.MaxLength = 3
        Me.txt_d9.Name = "txt_d9"
        Me.txt_d9.Size = New System.Drawing.Size(31, 21)
        Me.txt_d9.TabIndex = 40
        '
        'txt_d8
        '
        Me.txt_d8.Location = New System.Drawing.Point(266, 13)
        Me.txt_d8.MaxLength = 3
        Me.txt_d8.Name = "txt_d8"
        Me.txt_d8.Size = New System.Drawing.Size(31, 21)
        Me.txt_d8.TabIndex = 39
        '
        'txt_d7
        '
        Me.txt_d7.Location = New System.Drawing.Point(229, 13)
        Me.txt_d7.MaxLength = 3
        Me.txt_d7.Name = "txt_d7"
        Me.txt_d7.Size = New System.Drawing.Size(31, 21)
        Me.txt_d7.TabIndex = 38
        '
        'txt_d6
        '
        Me.txt_d6.Location = New System.Drawing.Point(193, 13)
        Me.txt_d6.MaxLength = 3
        Me.txt_d6.Name = "txt_d6"
        Me.txt_d6.Size = New System.Drawing.Size(31, 21)
        Me.txt_d6.TabIndex = 37
        '
        'txt_d5
        '
        Me.txt_d5.Location = New System.Drawing.Point(156, 13)
        Me.txt_d5.MaxLength = 3
        Me.txt_d5.Name = "txt_d5"
        Me.txt_d5.Size = New System.Drawing.Size(31, 21)
        Me.txt_d5.TabIndex = 36
        '
        'txt_d4
        '
        Me.txt_d4.Location = New System.Drawing.Point(119, 13)
        Me.txt_d4.MaxLength = 3
        Me.txt_d4.Name = "txt_d4"
        Me.txt_d4.Size = New System.Drawing.Size(31, 21)
        Me.txt_d4.TabIndex = 35
        '
        'txt_d3
        '
        Me.txt_d3.Location = New System.Drawing.Point(82, 13)
        Me.txt_d3.MaxLength = 3
        Me.txt_d3.Name = "txt_d3"
        Me.txt_d3.Size = New System.Drawing.Size(31, 21)
        Me.txt_d3.TabIndex = 34
        '
        'txt_d2
        '
        Me.txt_d2.Location = New System.Drawing.Point(45, 13)
        Me.txt_d2.MaxLength = 3
        Me.txt_d2.Name = "txt_d2"
        Me.txt_d2.Size = New System.Drawing.Size(31, 21)
        Me.txt_d2.TabIndex = 33
        '
        'txt_d1
        '
        Me.txt_d1.Location = New System.Drawing.Point(8, 13)
        Me.txt_d1.MaxLength = 3
        Me.txt_d1.Name = "txt_d1"
        Me.txt_d1.Size = New System.Drawing.Size(31, 21)
        Me.txt_d1.TabIndex = 32
        '
        'txt_piva
        '
        Me.txt_piva.Location = New System.Drawing.Point(328, 79)
        Me.txt_piva.MaxLength = 11
        Me.txt_piva.Name = "txt_piva"
        Me.txt_piva.Size = New System.Drawing.Size(312, 21)
        Me.txt_piva.TabIndex = 11
        '
        'lbl_piva
        '
        Me.lbl_piva.AutoSize = True
        Me.lbl_piva.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_piva.Location = New System.Drawing.Point(325, 61)
        Me.lbl_piva.Name = "lbl_piva"
        Me.lbl_piva.Size = New System.Drawing.Size(58, 13)
        Me.lbl_piva.TabIndex = 10
        Me.lbl_piva.Text = "Partita Iva"
        '
        'lbl_key
        '
        Me.lbl_key.AutoSize = True
        Me.lbl_key.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_key.Location = New System.Drawing.Point(431, 17)
        Me.lbl_key.Name = "lbl_key"
        Me.lbl_key.Size = New System.Drawing.Size(60, 13)
        Me.lbl_key.TabIndex = 9
        Me.lbl_key.Text = "Codice Key"
        '
        'txt_key
        '
        Me.txt_key.Location = New System.Drawing.Point(434, 33)
        Me.txt_key.Name = "txt_key"
        Me.txt_key.Size = New System.Drawing.Size(206, 21)
        Me.txt_key.TabIndex = 8
        '
        'txt_utente
        '
        Me.txt_utente.Location = New System.Drawing.Point(328, 33)
        Me.txt_utente.Name = "txt_utente"
        Me.txt_utente.Size = New System.Drawing.Size(100, 21)
        Me.txt_utente.TabIndex = 7
        '
        'lbl_utente
        '
        Me.lbl_utente.AutoSize = True
        Me.lbl_utente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_utente.Location = New System.Drawing.Point(325, 17)
        Me.lbl_utente.Name = "lbl_utente"
        Me.lbl_utente.Size = New System.Drawing.Size(65, 13)
        Me.lbl_utente.TabIndex = 6
        Me.lbl_utente.Text = "Num.Utente"
        '
        'txt_codice
        '
        Me.txt_codice.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.txt_codice.Location = New System.Drawing.Point(9, 33)
        Me.txt_codice.Name = "txt_codice"
        Me.txt_codice.Size = New System.Drawing.Size(313, 21)
        Me.txt_codice.TabIndex = 5
        '
        'lbl_codice
        '
        Me.lbl_codice.AutoSize = True
        Me.lbl_codice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_codice.Location = New System.Drawing.Point(6, 17)
        Me.lbl_codice.Name = "lbl_codice"
        Me.lbl_codice.Size = New System.Drawing.Size(111, 13)
        Me.lbl_codice.TabIndex = 4
        Me.lbl_codice.Text = "Codice da comunicare"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Btn_exit)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_salva_esci)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_print)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_attiva)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_gestione_sub)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(688, 321)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(79, 340)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'Btn_exit
        '
        Me.Btn_exit.Image = CType(resources.GetObject("Btn_exit.Image"), System.Drawing.Image)
        Me.Btn_exit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Btn_exit.Location = New System.Drawing.Point(3, 3)
        Me.Btn_exit.Name = "Btn_exit"
        Me.Btn_exit.Size = New System.Drawing.Size(72, 51)
        Me.Btn_exit.TabIndex = 2
        Me.Btn_exit.Text = "Esci"
        Me.Btn_exit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_exit.UseVisualStyleBackColor = True
        '
        'btn_salva_esci
        '
        Me.btn_salva_esci.Image = CType(resources.GetObject("btn_salva_esci.Image"), System.Drawing.Image)
        Me.btn_salva_esci.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_salva_esci.Location = New System.Drawing.Point(3, 60)
        Me.btn_salva_esci.Name = "btn_salva_esci"
        Me.btn_salva_esci.Size = New System.Drawing.Size(72, 51)
        Me.btn_salva_esci.TabIndex = 3
        Me.btn_salva_esci.Text = "Salva e Esci"
        Me.btn_salva_esci.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_salva_esci.UseVisualStyleBackColor = True
        '
        'btn_print
        '
        Me.btn_print.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_print.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_print.Location = New System.Drawing.Point(3, 117)
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Size = New System.Drawing.Size(72, 51)
        Me.btn_print.TabIndex = 4
        Me.btn_print.Text = "Stampa Licenza"
        Me.btn_print.UseVisualStyleBackColor = True
        '
        'btn_attiva
        '
        Me.btn_attiva.Image = CType(resources.GetObject("btn_attiva.Image"), System.Drawing.Image)
        Me.btn_attiva.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_attiva.Location = New System.Drawing.Point(3, 174)
        Me.btn_attiva.Name = "btn_attiva"
        Me.btn_attiva.Size = New System.Drawing.Size(72, 67)
        Me.btn_attiva.TabIndex = 5
        Me.btn_attiva.Text = "Attiva programma"
        Me.btn_attiva.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_attiva.UseVisualStyleBackColor = True
        '
        'btn_gestione_sub
        '
        Me.btn_gestione_sub.Image = CType(resources.GetObject("btn_gestione_sub.Image"), System.Drawing.Image)
        Me.btn_gestione_sub.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_gestione_sub.Location = New System.Drawing.Point(3, 247)
        Me.btn_gestione_sub.Name = "btn_gestione_sub"
        Me.btn_gestione_sub.Size = New System.Drawing.Size(72, 81)
        Me.btn_gestione_sub.TabIndex = 6
        Me.btn_gestione_sub.Text = "Avvio Gestione sub-Agenti"
        Me.btn_gestione_sub.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_gestione_sub.UseVisualStyleBackColor = True
        '
        'lbl_assistenza1
        '
        Me.lbl_assistenza1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_assistenza1.Location = New System.Drawing.Point(3, 603)
        Me.lbl_assistenza1.Name = "lbl_assistenza1"
        Me.lbl_assistenza1.Size = New System.Drawing.Size(654, 37)
        Me.lbl_assistenza1.TabIndex = 25
        Me.lbl_assistenza1.Text = "Per assistenza telefonica a pagamento COMPORRE il n° 899 000 00 00 dalle ore 10:00" & _
    " alle ore 18:00 ( da rete fissa € 0,96/min iva inclusa con € 0,12 di scatto alla " & _
    "risposta iva inclusa)"
        '
        'lbl_assistenza2
        '
        Me.lbl_assistenza2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_assistenza2.Location = New System.Drawing.Point(3, 645)
        Me.lbl_assistenza2.Name = "lbl_assistenza2"
        Me.lbl_assistenza2.Size = New System.Drawing.Size(654, 16)
        Me.lbl_assistenza2.TabIndex = 26
        Me.lbl_assistenza2.Text = "Per avere assistenza telefonica gratuita COMPORRE il n° 000 000 00 00 solo dalle " & _
    "ore 14:30 alle ore 17:30"
        '
        'grpAgente
        '
        Me.grpAgente.Controls.Add(Me.Label6)
        Me.grpAgente.Controls.Add(Me.cmbSubAgenti)
        Me.grpAgente.Location = New System.Drawing.Point(2, 323)
        Me.grpAgente.Name = "grpAgente"
        Me.grpAgente.Size = New System.Drawing.Size(654, 36)
        Me.grpAgente.TabIndex = 27
        Me.grpAgente.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(204, 13)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "Selezionare tipologia gestione sub-Agenti"
        '
        'cmbSubAgenti
        '
        Me.cmbSubAgenti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubAgenti.FormattingEnabled = True
        Me.cmbSubAgenti.Items.AddRange(New Object() {"0 - Gestione senza dettaglio per editore", "1 - Gestione con dettaglio per editore"})
        Me.cmbSubAgenti.Location = New System.Drawing.Point(214, 12)
        Me.cmbSubAgenti.Name = "cmbSubAgenti"
        Me.cmbSubAgenti.Size = New System.Drawing.Size(429, 21)
        Me.cmbSubAgenti.TabIndex = 54
        '
        'XfrmLicenzavb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(773, 665)
        Me.Controls.Add(Me.grpAgente)
        Me.Controls.Add(Me.lbl_assistenza2)
        Me.Controls.Add(Me.lbl_assistenza1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.grpNote)
        Me.Controls.Add(Me.grpAgenzia)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "XfrmLicenzavb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Licenza Socio"
        Me.grpAgenzia.ResumeLayout(False)
        Me.grpAgenzia.PerformLayout()
        CType(Me.grd_distr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lkedit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNote.ResumeLayout(False)
        Me.grpNote.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.pnl_distretti.ResumeLayout(False)
        Me.pnl_distretti.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.grpAgente.ResumeLayout(False)
        Me.grpAgente.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpAgenzia As System.Windows.Forms.GroupBox
    Friend WithEvents grpNote As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_note1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_note2 As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btn_canc As System.Windows.Forms.Button
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents Btn_exit As System.Windows.Forms.Button
    Friend WithEvents btn_salva_esci As System.Windows.Forms.Button
    Friend WithEvents btn_print As System.Windows.Forms.Button
    Friend WithEvents btn_attiva As System.Windows.Forms.Button
    Friend WithEvents btn_gestione_sub As System.Windows.Forms.Button
    Friend WithEvents lbl_soci As System.Windows.Forms.Label
    Friend WithEvents lbl_selezione As System.Windows.Forms.Label
    Friend WithEvents lbl_utente As System.Windows.Forms.Label
    Friend WithEvents txt_codice As System.Windows.Forms.TextBox
    Friend WithEvents lbl_codice As System.Windows.Forms.Label
    Friend WithEvents txt_utente As System.Windows.Forms.TextBox
    Friend WithEvents txt_piva As System.Windows.Forms.TextBox
    Friend WithEvents lbl_piva As System.Windows.Forms.Label
    Friend WithEvents lbl_key As System.Windows.Forms.Label
    Friend WithEvents txt_key As System.Windows.Forms.TextBox
    Friend WithEvents txt_ee As System.Windows.Forms.TextBox
    Friend WithEvents cmbss As System.Windows.Forms.ComboBox
    Friend WithEvents cmbmm As System.Windows.Forms.ComboBox
    Friend WithEvents cmbee As System.Windows.Forms.ComboBox
    Friend WithEvents txt_ss As System.Windows.Forms.TextBox
    Friend WithEvents txt_mm As System.Windows.Forms.TextBox
    Friend WithEvents txt_regione As System.Windows.Forms.TextBox
    Friend WithEvents txt_provincia As System.Windows.Forms.TextBox
    Friend WithEvents txt_editore As System.Windows.Forms.TextBox
    Friend WithEvents cmbregioni As System.Windows.Forms.ComboBox
    Friend WithEvents cmbprovince As System.Windows.Forms.ComboBox
    Friend WithEvents btn_agenzia As System.Windows.Forms.Button
    Friend WithEvents grd_distr As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lbl_nsoci As System.Windows.Forms.Label
    Friend WithEvents lbl_sel_provincia As System.Windows.Forms.Label
    Friend WithEvents editore As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents provincia As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ee As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents mm As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ss As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lbl_assistenza1 As System.Windows.Forms.Label
    Friend WithEvents lbl_assistenza2 As System.Windows.Forms.Label
    Friend WithEvents pnl_distretti As System.Windows.Forms.Panel
    Friend WithEvents lbl_d As System.Windows.Forms.Label
    Friend WithEvents txt_d20 As System.Windows.Forms.TextBox
    Friend WithEvents txt_d19 As System.Windows.Forms.TextBox
    Friend WithEvents txt_d18 As System.Windows.Forms.TextBox
    Friend WithEvents txt_d17 As System.Windows.Forms.TextBox
    Friend WithEvents txt_d16 As System.Windows.Forms.TextBox
    Friend WithEvents txt_d15 As System.Windows.Forms.TextBox
    Friend WithEvents txt_d14 As System.Windows.Forms.TextBox
    Friend WithEvents txt_d13 As System.Windows.Forms.TextBox
    Friend WithEvents txt_d12 As System.Windows.Forms.TextBox
    Friend WithEvents txt_d11 As System.Windows.Forms.TextBox
    Friend WithEvents txt_d10 As System.Windows.Forms.TextBox
    Friend WithEvents txt_d9 As System.Windows.Forms.TextBox
    Friend WithEvents txt_d8 As System.Windows.Forms.TextBox
    Friend WithEvents txt_d7 As System.Windows.Forms.TextBox
    Friend WithEvents txt_d6 As System.Windows.Forms.TextBox
    Friend WithEvents txt_d5 As System.Windows.Forms.TextBox
    Friend WithEvents txt_d4 As System.Windows.Forms.TextBox
    Friend WithEvents txt_d3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_d2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_d1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Provincia As System.Windows.Forms.Label
    Friend WithEvents txt_CodFiscale As System.Windows.Forms.TextBox
    Friend WithEvents txt_agenzia As System.Windows.Forms.TextBox
    Friend WithEvents btn_soci As System.Windows.Forms.Button
    Friend WithEvents txtNomeComputer As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpAgente As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSubAgenti As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNuovaAgenzia As System.Windows.Forms.TextBox
    Friend WithEvents lkedit As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents grdEditore As DevExpress.XtraGrid.Columns.GridColumn

End Class
