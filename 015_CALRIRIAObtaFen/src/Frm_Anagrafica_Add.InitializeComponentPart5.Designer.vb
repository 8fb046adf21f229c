Partial Class Frm_Anagrafica_Add

    ''' <summary>
    ''' The last part of the designer code, which no file held: the controls of the schools tab not
    ''' set up by the other parts, the two tabs still without a page, the form's buttons and notes,
    ''' and the end of the layout begun in InitializeComponent.
    ''' </summary>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Anagrafica_Add))
        Me.CmdCancellaIstituto.Size = New System.Drawing.Size(100, 26)
        Me.CmdCancellaIstituto.TabIndex = 3
        Me.CmdCancellaIstituto.Text = "Cancella"
        '
        'CmdAddNuovoIstituto
        '
        Me.CmdAddNuovoIstituto.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdAddNuovoIstituto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdAddNuovoIstituto.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdAddNuovoIstituto.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAddNuovoIstituto.Location = New System.Drawing.Point(328, 83)
        Me.CmdAddNuovoIstituto.Name = "CmdAddNuovoIstituto"
        Me.CmdAddNuovoIstituto.Size = New System.Drawing.Size(100, 26)
        Me.CmdAddNuovoIstituto.TabIndex = 2
        Me.CmdAddNuovoIstituto.Text = "Aggiungi"
        '
        'LabelX16
        '
        Me.LabelX16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX16.Location = New System.Drawing.Point(6, 54)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(316, 23)
        Me.LabelX16.TabIndex = 0
        Me.LabelX16.Text = "Istituti :"
        '
        'dgvIstituti
        '
        Me.dgvIstituti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgvIstituti.Location = New System.Drawing.Point(6, 83)
        Me.dgvIstituti.Name = "dgvIstituti"
        Me.dgvIstituti.Size = New System.Drawing.Size(316, 374)
        Me.dgvIstituti.TabIndex = 1
        '
        'Line1
        '
        Me.Line1.Location = New System.Drawing.Point(6, 44)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(769, 8)
        Me.Line1.TabIndex = 4
        '
        'ComboGiornoLibero
        '
        Me.ComboGiornoLibero.DisplayMember = "Text"
        Me.ComboGiornoLibero.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboGiornoLibero.Items.AddRange(New Object() {Me.Combo_NO, Me.Combo_LUN, Me.Combo_MAR, Me.Combo_MER, Me.Combo_GIO, Me.Combo_VEN, Me.Combo_SAB})
        Me.ComboGiornoLibero.Location = New System.Drawing.Point(120, 12)
        Me.ComboGiornoLibero.Name = "ComboGiornoLibero"
        Me.ComboGiornoLibero.Size = New System.Drawing.Size(121, 22)
        Me.ComboGiornoLibero.TabIndex = 5
        Me.Combo_NO.Text = "NO"
        Me.Combo_LUN.Text = "LUN"
        Me.Combo_MAR.Text = "MAR"
        Me.Combo_MER.Text = "MER"
        Me.Combo_GIO.Text = "GIO"
        Me.Combo_VEN.Text = "VEN"
        Me.Combo_SAB.Text = "SAB"
        '
        'LabelGiornoLibero
        '
        Me.LabelGiornoLibero.Location = New System.Drawing.Point(6, 12)
        Me.LabelGiornoLibero.Name = "LabelGiornoLibero"
        Me.LabelGiornoLibero.Size = New System.Drawing.Size(108, 22)
        Me.LabelGiornoLibero.TabIndex = 6
        Me.LabelGiornoLibero.Text = "Giorno Libero :"
        '
        'Label_InfoOrePlessi
        '
        Me.Label_InfoOrePlessi.Location = New System.Drawing.Point(260, 12)
        Me.Label_InfoOrePlessi.Name = "Label_InfoOrePlessi"
        Me.Label_InfoOrePlessi.Size = New System.Drawing.Size(515, 22)
        Me.Label_InfoOrePlessi.TabIndex = 7
        '
        'TabItem2
        '
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "&Istituti e Orario"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 30)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Size = New System.Drawing.Size(780, 462)
        Me.TabControlPanel4.TabIndex = 4
        Me.TabControlPanel4.TabItem = Me.TabItemOrePlessi
        '
        'TabItemOrePlessi
        '
        Me.TabItemOrePlessi.AttachedControl = Me.TabControlPanel4
        Me.TabItemOrePlessi.Name = "TabItemOrePlessi"
        Me.TabItemOrePlessi.Text = "Ore &Plessi"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.Name = "TabControlPanel3"
        '
        'cmdEsci
        '
        Me.cmdEsci.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEsci.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdEsci.Location = New System.Drawing.Point(676, 498)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(100, 28)
        Me.cmdEsci.TabIndex = 2
        Me.cmdEsci.Text = "&Esci"
        '
        'CmdSalva
        '
        Me.CmdSalva.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdSalva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSalva.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdSalva.Location = New System.Drawing.Point(570, 498)
        Me.CmdSalva.Name = "CmdSalva"
        Me.CmdSalva.Size = New System.Drawing.Size(100, 28)
        Me.CmdSalva.TabIndex = 1
        Me.CmdSalva.Text = "&Salva"
        '
        'LABEL_PER_ALNEREL
        '
        Me.LABEL_PER_ALNEREL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LABEL_PER_ALNEREL.Location = New System.Drawing.Point(6, 498)
        Me.LABEL_PER_ALNEREL.Name = "LABEL_PER_ALNEREL"
        Me.LABEL_PER_ALNEREL.Size = New System.Drawing.Size(200, 28)
        Me.LABEL_PER_ALNEREL.TabIndex = 3
        '
        'Label_UsoEsclusivo
        '
        Me.Label_UsoEsclusivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label_UsoEsclusivo.Location = New System.Drawing.Point(212, 498)
        Me.Label_UsoEsclusivo.Name = "Label_UsoEsclusivo"
        Me.Label_UsoEsclusivo.Size = New System.Drawing.Size(200, 28)
        Me.Label_UsoEsclusivo.TabIndex = 4
        '
        'Frm_Anagrafica_Add
        '
        Me.ClientSize = New System.Drawing.Size(784, 532)
        Me.Controls.Add(Me.tab_ControlloDoc)
        Me.Controls.Add(Me.CmdSalva)
        Me.Controls.Add(Me.cmdEsci)
        Me.Controls.Add(Me.LABEL_PER_ALNEREL)
        Me.Controls.Add(Me.Label_UsoEsclusivo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Anagrafica_Add"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Anagrafica Docente"
        CType(Me.tab_ControlloDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_ControlloDoc.ResumeLayout(False)
        Me.TabControlDatianagrafici.ResumeLayout(False)
        CType(Me.SLE_Presidenza.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlCattedra.ResumeLayout(False)
        CType(Me.SLE_Cattedra.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridMappa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel2.ResumeLayout(False)
        Me.Panel_orario.ResumeLayout(False)
        CType(Me.dgvIstituti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
