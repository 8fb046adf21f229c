<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmCambi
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
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnStampa = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.schede = New System.Windows.Forms.TabControl()
        Me.tabStampa = New System.Windows.Forms.TabPage()
        Me.grpStampaMAMM = New DevExpress.XtraEditors.GroupControl()
        Me.txtDescScuola = New DevExpress.XtraEditors.TextEdit()
        Me.txtComune1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtPr1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtAgente1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtCodScuola = New DevExpress.XtraEditors.ButtonEdit()
        Me.rdMamm = New DevExpress.XtraEditors.RadioGroup()
        Me.tabRiepilogo = New System.Windows.Forms.TabPage()
        Me.grpRiepiloghi = New DevExpress.XtraEditors.GroupControl()
        Me.lstMaterie = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtComune2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtPr2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtAgente2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.rdRiepilogo = New DevExpress.XtraEditors.RadioGroup()
        Me.schede.SuspendLayout()
        Me.tabStampa.SuspendLayout()
        CType(Me.grpStampaMAMM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStampaMAMM.SuspendLayout()
        CType(Me.txtDescScuola.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComune1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPr1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAgente1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodScuola.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdMamm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRiepilogo.SuspendLayout()
        CType(Me.grpRiepiloghi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpRiepiloghi.SuspendLayout()
        CType(Me.lstMaterie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComune2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPr2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAgente2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdRiepilogo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnNuovo
        '
        Me.btnNuovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovo.Image = My.Resources.Resources.refresh32
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Location = New System.Drawing.Point(93, 365)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(130, 40)
        Me.btnNuovo.TabIndex = 25
        Me.btnNuovo.Text = "Nuova Ricerca"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = True
        '
        'btnStampa
        '
        Me.btnStampa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampa.Image = My.Resources.Resources.printer32
        Me.btnStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStampa.Location = New System.Drawing.Point(277, 365)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(130, 40)
        Me.btnStampa.TabIndex = 24
        Me.btnStampa.Text = "Stampa Elenco"
        Me.btnStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStampa.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = My.Resources.Resources.Close_window32
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(484, 365)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(130, 40)
        Me.btnEsci.TabIndex = 23
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'schede
        '
        Me.schede.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.schede.Controls.Add(Me.tabStampa)
        Me.schede.Controls.Add(Me.tabRiepilogo)
        Me.schede.Location = New System.Drawing.Point(17, 12)
        Me.schede.Name = "schede"
        Me.schede.SelectedIndex = 0
        Me.schede.Size = New System.Drawing.Size(665, 339)
        Me.schede.TabIndex = 26
        '
        'tabStampa
        '
        Me.tabStampa.Controls.Add(Me.grpStampaMAMM)
        Me.tabStampa.Location = New System.Drawing.Point(4, 22)
        Me.tabStampa.Name = "tabStampa"
        Me.tabStampa.Padding = New System.Windows.Forms.Padding(3)
        Me.tabStampa.Size = New System.Drawing.Size(657, 313)
        Me.tabStampa.TabIndex = 0
        Me.tabStampa.Text = "Stampa M.A.M.M."
        Me.tabStampa.UseVisualStyleBackColor = True
        '
        'grpStampaMAMM
        '
        Me.grpStampaMAMM.Controls.Add(Me.txtDescScuola)
        Me.grpStampaMAMM.Controls.Add(Me.txtComune1)
        Me.grpStampaMAMM.Controls.Add(Me.txtPr1)
        Me.grpStampaMAMM.Controls.Add(Me.txtAgente1)
        Me.grpStampaMAMM.Controls.Add(Me.txtCodScuola)
        Me.grpStampaMAMM.Controls.Add(Me.rdMamm)
        Me.grpStampaMAMM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpStampaMAMM.Location = New System.Drawing.Point(3, 3)
        Me.grpStampaMAMM.Name = "grpStampaMAMM"
        Me.grpStampaMAMM.Size = New System.Drawing.Size(651, 307)
        Me.grpStampaMAMM.TabIndex = 1
        Me.grpStampaMAMM.Text = "Stampa M.A.M.M."
        '
        'txtDescScuola
        '
        Me.txtDescScuola.EnterMoveNextControl = True
        Me.txtDescScuola.Location = New System.Drawing.Point(293, 50)
        Me.txtDescScuola.Name = "txtDescScuola"
        Me.txtDescScuola.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDescScuola.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtDescScuola.Properties.Appearance.Options.UseBackColor = True
        Me.txtDescScuola.Properties.Appearance.Options.UseFont = True
        Me.txtDescScuola.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtDescScuola.Properties.MaxLength = 50
        Me.txtDescScuola.Properties.ReadOnly = True
        Me.txtDescScuola.Size = New System.Drawing.Size(353, 22)
        Me.txtDescScuola.TabIndex = 56
        '
        'txtComune1
        '
        Me.txtComune1.Enabled = False
        Me.txtComune1.EnterMoveNextControl = True
        Me.txtComune1.Location = New System.Drawing.Point(203, 185)
        Me.txtComune1.Name = "txtComune1"
        Me.txtComune1.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtComune1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtComune1.Properties.Appearance.Options.UseBackColor = True
        Me.txtComune1.Properties.Appearance.Options.UseFont = True
        Me.txtComune1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.txtComune1.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtComune1.Properties.ReadOnly = True
        Me.txtComune1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComune1.Size = New System.Drawing.Size(443, 22)
        Me.txtComune1.TabIndex = 55
        '
        'txtPr1
        '
        Me.txtPr1.Enabled = False
        Me.txtPr1.EnterMoveNextControl = True
        Me.txtPr1.Location = New System.Drawing.Point(145, 185)
        Me.txtPr1.Name = "txtPr1"
        Me.txtPr1.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtPr1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtPr1.Properties.Appearance.Options.UseBackColor = True
        Me.txtPr1.Properties.Appearance.Options.UseFont = True
        Me.txtPr1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject7, "", Nothing, Nothing, True)})
        Me.txtPr1.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtPr1.Properties.ReadOnly = True
        Me.txtPr1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPr1.Size = New System.Drawing.Size(52, 22)
        Me.txtPr1.TabIndex = 54
        '
        'txtAgente1
        '
        Me.txtAgente1.Enabled = False
        Me.txtAgente1.EnterMoveNextControl = True
        Me.txtAgente1.Location = New System.Drawing.Point(145, 117)
        Me.txtAgente1.Name = "txtAgente1"
        Me.txtAgente1.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtAgente1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtAgente1.Properties.Appearance.Options.UseBackColor = True
        Me.txtAgente1.Properties.Appearance.Options.UseFont = True
        Me.txtAgente1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.txtAgente1.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtAgente1.Properties.ReadOnly = True
        Me.txtAgente1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAgente1.Size = New System.Drawing.Size(501, 22)
        Me.txtAgente1.TabIndex = 53
        '
        'txtCodScuola
        '
        Me.txtCodScuola.EnterMoveNextControl = True
        Me.txtCodScuola.Location = New System.Drawing.Point(145, 50)
        Me.txtCodScuola.Name = "txtCodScuola"
        Me.txtCodScuola.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCodScuola.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtCodScuola.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodScuola.Properties.Appearance.Options.UseFont = True
        Me.txtCodScuola.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, "", Nothing, Nothing, True)})
        Me.txtCodScuola.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtCodScuola.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCodScuola.Size = New System.Drawing.Size(142, 22)
        Me.txtCodScuola.TabIndex = 52
        '
        'rdMamm
        '
        Me.rdMamm.Location = New System.Drawing.Point(5, 24)
        Me.rdMamm.Name = "rdMamm"
        Me.rdMamm.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdMamm.Properties.Appearance.Options.UseBackColor = True
        Me.rdMamm.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdMamm.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Scuola"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Zona/Agente"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Provincia/Comune")})
        Me.rdMamm.Size = New System.Drawing.Size(134, 212)
        Me.rdMamm.TabIndex = 0
        '
        'tabRiepilogo
        '
        Me.tabRiepilogo.Controls.Add(Me.grpRiepiloghi)
        Me.tabRiepilogo.Location = New System.Drawing.Point(4, 22)
        Me.tabRiepilogo.Name = "tabRiepilogo"
        Me.tabRiepilogo.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRiepilogo.Size = New System.Drawing.Size(657, 313)
        Me.tabRiepilogo.TabIndex = 1
        Me.tabRiepilogo.Text = "Stampa Riepilogo"
        Me.tabRiepilogo.UseVisualStyleBackColor = True
        '
        'grpRiepiloghi
        '
        Me.grpRiepiloghi.Controls.Add(Me.lstMaterie)
        Me.grpRiepiloghi.Controls.Add(Me.Label1)
        Me.grpRiepiloghi.Controls.Add(Me.txtComune2)
        Me.grpRiepiloghi.Controls.Add(Me.txtPr2)
        Me.grpRiepiloghi.Controls.Add(Me.txtAgente2)
        Me.grpRiepiloghi.Controls.Add(Me.rdRiepilogo)
        Me.grpRiepiloghi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpRiepiloghi.Location = New System.Drawing.Point(3, 3)
        Me.grpRiepiloghi.Name = "grpRiepiloghi"
        Me.grpRiepiloghi.Size = New System.Drawing.Size(651, 307)
        Me.grpRiepiloghi.TabIndex = 2
        Me.grpRiepiloghi.Text = "Stampa Riepiloghi Cambi"
        '
        'lstMaterie
        '
        Me.lstMaterie.CheckOnClick = True
        Me.lstMaterie.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem(CType(0, Short), "Rel"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(CType(1, Short), "Gra"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(CType(2, Short), "Ant"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("3", "Sto"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("4", "Civ"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("5", "Geo"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("6", "Ing"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("7", "Fra"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("8", "Mat"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("9", "Sci"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("10", "Eda"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("11", "Ete"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("12", "Emu"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("13", "Edf")})
        Me.lstMaterie.Location = New System.Drawing.Point(9, 50)
        Me.lstMaterie.Name = "lstMaterie"
        Me.lstMaterie.Size = New System.Drawing.Size(91, 252)
        Me.lstMaterie.TabIndex = 58
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(7, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 21)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Materie"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtComune2
        '
        Me.txtComune2.Enabled = False
        Me.txtComune2.EnterMoveNextControl = True
        Me.txtComune2.Location = New System.Drawing.Point(208, 155)
        Me.txtComune2.Name = "txtComune2"
        Me.txtComune2.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtComune2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtComune2.Properties.Appearance.Options.UseBackColor = True
        Me.txtComune2.Properties.Appearance.Options.UseFont = True
        Me.txtComune2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject8, "", Nothing, Nothing, True)})
        Me.txtComune2.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtComune2.Properties.ReadOnly = True
        Me.txtComune2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComune2.Size = New System.Drawing.Size(417, 22)
        Me.txtComune2.TabIndex = 55
        '
        'txtPr2
        '
        Me.txtPr2.EnterMoveNextControl = True
        Me.txtPr2.Location = New System.Drawing.Point(208, 224)
        Me.txtPr2.Name = "txtPr2"
        Me.txtPr2.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtPr2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtPr2.Properties.Appearance.Options.UseBackColor = True
        Me.txtPr2.Properties.Appearance.Options.UseFont = True
        Me.txtPr2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.txtPr2.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtPr2.Properties.ReadOnly = True
        Me.txtPr2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPr2.Size = New System.Drawing.Size(55, 22)
        Me.txtPr2.TabIndex = 54
        '
        'txtAgente2
        '
        Me.txtAgente2.Enabled = False
        Me.txtAgente2.EnterMoveNextControl = True
        Me.txtAgente2.Location = New System.Drawing.Point(208, 88)
        Me.txtAgente2.Name = "txtAgente2"
        Me.txtAgente2.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtAgente2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtAgente2.Properties.Appearance.Options.UseBackColor = True
        Me.txtAgente2.Properties.Appearance.Options.UseFont = True
        Me.txtAgente2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject6, "", Nothing, Nothing, True)})
        Me.txtAgente2.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtAgente2.Properties.ReadOnly = True
        Me.txtAgente2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAgente2.Size = New System.Drawing.Size(417, 22)
        Me.txtAgente2.TabIndex = 53
        '
        'rdRiepilogo
        '
        Me.rdRiepilogo.Location = New System.Drawing.Point(117, 64)
        Me.rdRiepilogo.Name = "rdRiepilogo"
        Me.rdRiepilogo.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdRiepilogo.Properties.Appearance.Options.UseBackColor = True
        Me.rdRiepilogo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdRiepilogo.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Zona/Agente"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Comune"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Provincia")})
        Me.rdRiepilogo.Size = New System.Drawing.Size(92, 212)
        Me.rdRiepilogo.TabIndex = 0
        '
        'XfrmCambi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(694, 414)
        Me.ControlBox = False
        Me.Controls.Add(Me.schede)
        Me.Controls.Add(Me.btnNuovo)
        Me.Controls.Add(Me.btnStampa)
        Me.Controls.Add(Me.btnEsci)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "XfrmCambi"
        Me.Text = "Stampa Lista M.A.M.M."
        Me.schede.ResumeLayout(False)
        Me.tabStampa.ResumeLayout(False)
        CType(Me.grpStampaMAMM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStampaMAMM.ResumeLayout(False)
        CType(Me.txtDescScuola.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComune1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPr1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAgente1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodScuola.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdMamm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabRiepilogo.ResumeLayout(False)
        CType(Me.grpRiepiloghi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRiepiloghi.ResumeLayout(False)
        CType(Me.lstMaterie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComune2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPr2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAgente2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdRiepilogo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents schede As System.Windows.Forms.TabControl
    Friend WithEvents tabStampa As System.Windows.Forms.TabPage
    Friend WithEvents grpStampaMAMM As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtDescScuola As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtComune1 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtPr1 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtAgente1 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtCodScuola As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents rdMamm As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents tabRiepilogo As System.Windows.Forms.TabPage
    Friend WithEvents grpRiepiloghi As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtComune2 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtPr2 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtAgente2 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents rdRiepilogo As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents lstMaterie As DevExpress.XtraEditors.CheckedListBoxControl
End Class
