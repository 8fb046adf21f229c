<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmCambiSuperiori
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
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.grpStampaMAMM = New DevExpress.XtraEditors.GroupControl()
        Me.txtDescScuola = New DevExpress.XtraEditors.TextEdit()
        Me.txtComune = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtPr = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtAgente = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtCodScuola = New DevExpress.XtraEditors.ButtonEdit()
        Me.rdMamm = New DevExpress.XtraEditors.RadioGroup()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnStampa = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkSuperiori = New System.Windows.Forms.CheckBox()
        Me.chkMedie = New System.Windows.Forms.CheckBox()
        Me.chkElementari = New System.Windows.Forms.CheckBox()
        Me.chkSaltoPagina = New System.Windows.Forms.CheckBox()
        CType(Me.grpStampaMAMM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStampaMAMM.SuspendLayout()
        CType(Me.txtDescScuola.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComune.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAgente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodScuola.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdMamm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpStampaMAMM
        '
        Me.grpStampaMAMM.Controls.Add(Me.txtDescScuola)
        Me.grpStampaMAMM.Controls.Add(Me.txtComune)
        Me.grpStampaMAMM.Controls.Add(Me.txtPr)
        Me.grpStampaMAMM.Controls.Add(Me.txtAgente)
        Me.grpStampaMAMM.Controls.Add(Me.txtCodScuola)
        Me.grpStampaMAMM.Controls.Add(Me.rdMamm)
        Me.grpStampaMAMM.Location = New System.Drawing.Point(8, 8)
        Me.grpStampaMAMM.Name = "grpStampaMAMM"
        Me.grpStampaMAMM.Size = New System.Drawing.Size(651, 232)
        Me.grpStampaMAMM.TabIndex = 2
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
        'txtComune
        '
        Me.txtComune.Enabled = False
        Me.txtComune.EnterMoveNextControl = True
        Me.txtComune.Location = New System.Drawing.Point(203, 185)
        Me.txtComune.Name = "txtComune"
        Me.txtComune.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtComune.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtComune.Properties.Appearance.Options.UseBackColor = True
        Me.txtComune.Properties.Appearance.Options.UseFont = True
        Me.txtComune.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Global.ObtaFen.My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject14, "", Nothing, Nothing, True)})
        Me.txtComune.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtComune.Properties.ReadOnly = True
        Me.txtComune.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComune.Size = New System.Drawing.Size(443, 22)
        Me.txtComune.TabIndex = 55
        '
        'txtPr
        '
        Me.txtPr.Enabled = False
        Me.txtPr.EnterMoveNextControl = True
        Me.txtPr.Location = New System.Drawing.Point(145, 185)
        Me.txtPr.Name = "txtPr"
        Me.txtPr.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtPr.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtPr.Properties.Appearance.Options.UseBackColor = True
        Me.txtPr.Properties.Appearance.Options.UseFont = True
        Me.txtPr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Global.ObtaFen.My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject15, "", Nothing, Nothing, True)})
        Me.txtPr.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtPr.Properties.ReadOnly = True
        Me.txtPr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPr.Size = New System.Drawing.Size(52, 22)
        Me.txtPr.TabIndex = 54
        '
        'txtAgente
        '
        Me.txtAgente.Enabled = False
        Me.txtAgente.EnterMoveNextControl = True
        Me.txtAgente.Location = New System.Drawing.Point(145, 117)
        Me.txtAgente.Name = "txtAgente"
        Me.txtAgente.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtAgente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtAgente.Properties.Appearance.Options.UseBackColor = True
        Me.txtAgente.Properties.Appearance.Options.UseFont = True
        Me.txtAgente.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Global.ObtaFen.My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject16, "", Nothing, Nothing, True)})
        Me.txtAgente.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtAgente.Properties.ReadOnly = True
        Me.txtAgente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAgente.Size = New System.Drawing.Size(501, 22)
        Me.txtAgente.TabIndex = 53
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
        Me.txtCodScuola.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Global.ObtaFen.My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, "", Nothing, Nothing, True)})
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
        Me.rdMamm.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Singola Scuola"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Zona sub-Agente"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Provincia/Comune")})
        Me.rdMamm.Size = New System.Drawing.Size(134, 212)
        Me.rdMamm.TabIndex = 0
        '
        'btnNuovo
        '
        Me.btnNuovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovo.Image = Global.ObtaFen.My.Resources.Resources.refresh32
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Location = New System.Drawing.Point(80, 335)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(130, 40)
        Me.btnNuovo.TabIndex = 28
        Me.btnNuovo.Text = "Nuova Ricerca"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = True
        '
        'btnStampa
        '
        Me.btnStampa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampa.Image = Global.ObtaFen.My.Resources.Resources.printer32
        Me.btnStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStampa.Location = New System.Drawing.Point(276, 335)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(130, 40)
        Me.btnStampa.TabIndex = 27
        Me.btnStampa.Text = "Stampa Elenco"
        Me.btnStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStampa.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = Global.ObtaFen.My.Resources.Resources.Close_window32
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(471, 335)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(130, 40)
        Me.btnEsci.TabIndex = 26
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.chkSaltoPagina)
        Me.PanelControl1.Controls.Add(Me.Label4)
        Me.PanelControl1.Controls.Add(Me.chkSuperiori)
        Me.PanelControl1.Controls.Add(Me.chkMedie)
        Me.PanelControl1.Controls.Add(Me.chkElementari)
        Me.PanelControl1.Location = New System.Drawing.Point(8, 246)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(651, 44)
        Me.PanelControl1.TabIndex = 29
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(10, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 18)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Filtro Tipo Scuola"
        '
        'chkSuperiori
        '
        Me.chkSuperiori.AutoSize = True
        Me.chkSuperiori.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSuperiori.Checked = True
        Me.chkSuperiori.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSuperiori.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.chkSuperiori.ForeColor = System.Drawing.Color.Black
        Me.chkSuperiori.Location = New System.Drawing.Point(304, 11)
        Me.chkSuperiori.Name = "chkSuperiori"
        Me.chkSuperiori.Size = New System.Drawing.Size(81, 22)
        Me.chkSuperiori.TabIndex = 8
        Me.chkSuperiori.Text = "Superiori"
        Me.chkSuperiori.UseVisualStyleBackColor = True
        '
        'chkMedie
        '
        Me.chkMedie.AutoSize = True
        Me.chkMedie.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMedie.Checked = True
        Me.chkMedie.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMedie.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.chkMedie.ForeColor = System.Drawing.Color.Black
        Me.chkMedie.Location = New System.Drawing.Point(233, 10)
        Me.chkMedie.Name = "chkMedie"
        Me.chkMedie.Size = New System.Drawing.Size(65, 22)
        Me.chkMedie.TabIndex = 7
        Me.chkMedie.Text = "Medie"
        Me.chkMedie.UseVisualStyleBackColor = True
        '
        'chkElementari
        '
        Me.chkElementari.AutoSize = True
        Me.chkElementari.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkElementari.Checked = True
        Me.chkElementari.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkElementari.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.chkElementari.ForeColor = System.Drawing.Color.Black
        Me.chkElementari.Location = New System.Drawing.Point(133, 10)
        Me.chkElementari.Name = "chkElementari"
        Me.chkElementari.Size = New System.Drawing.Size(94, 22)
        Me.chkElementari.TabIndex = 6
        Me.chkElementari.Text = "Elementari"
        Me.chkElementari.UseVisualStyleBackColor = True
        '
        'chkSaltoPagina
        '
        Me.chkSaltoPagina.AutoSize = True
        Me.chkSaltoPagina.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSaltoPagina.Checked = True
        Me.chkSaltoPagina.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaltoPagina.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.chkSaltoPagina.ForeColor = System.Drawing.Color.Black
        Me.chkSaltoPagina.Location = New System.Drawing.Point(431, 10)
        Me.chkSaltoPagina.Name = "chkSaltoPagina"
        Me.chkSaltoPagina.Size = New System.Drawing.Size(204, 22)
        Me.chkSaltoPagina.TabIndex = 10
        Me.chkSaltoPagina.Text = "Salto Pagina Cambio Scuola"
        Me.chkSaltoPagina.UseVisualStyleBackColor = True
        '
        'XfrmCambiSuperiori
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(666, 388)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.btnNuovo)
        Me.Controls.Add(Me.btnStampa)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.grpStampaMAMM)
        Me.Name = "XfrmCambiSuperiori"
        Me.Text = "Stampa Lista M.A.M.S."
        CType(Me.grpStampaMAMM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStampaMAMM.ResumeLayout(False)
        CType(Me.txtDescScuola.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComune.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAgente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodScuola.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdMamm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpStampaMAMM As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtDescScuola As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtComune As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtPr As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtAgente As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtCodScuola As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents rdMamm As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkSaltoPagina As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkSuperiori As System.Windows.Forms.CheckBox
    Friend WithEvents chkMedie As System.Windows.Forms.CheckBox
    Friend WithEvents chkElementari As System.Windows.Forms.CheckBox
End Class
