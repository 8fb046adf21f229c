<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmImportaMdb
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
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.txtPercorso = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.btnImporta = New System.Windows.Forms.Button()
        Me.lblInTrasferimento = New System.Windows.Forms.Label()
        CType(Me.txtPercorso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPercorso
        '
        Me.txtPercorso.Location = New System.Drawing.Point(12, 34)
        Me.txtPercorso.Name = "txtPercorso"
        Me.txtPercorso.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.txtPercorso.Properties.ReadOnly = True
        Me.txtPercorso.Size = New System.Drawing.Size(548, 22)
        Me.txtPercorso.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(246, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Seleziona percorso file dati ObtaFen anno 2013"
        '
        'FolderBrowser
        '
        Me.FolderBrowser.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'btnEsci
        '
        Me.btnEsci.Image = My.Resources.Resources.exit32
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(426, 136)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(135, 41)
        Me.btnEsci.TabIndex = 11
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'btnImporta
        '
        Me.btnImporta.Image = My.Resources.Resources.save_332
        Me.btnImporta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImporta.Location = New System.Drawing.Point(19, 136)
        Me.btnImporta.Name = "btnImporta"
        Me.btnImporta.Size = New System.Drawing.Size(135, 41)
        Me.btnImporta.TabIndex = 10
        Me.btnImporta.Text = "Salva Importazione"
        Me.btnImporta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImporta.UseVisualStyleBackColor = True
        '
        'lblInTrasferimento
        '
        Me.lblInTrasferimento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInTrasferimento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblInTrasferimento.Location = New System.Drawing.Point(15, 81)
        Me.lblInTrasferimento.Name = "lblInTrasferimento"
        Me.lblInTrasferimento.Size = New System.Drawing.Size(546, 18)
        Me.lblInTrasferimento.TabIndex = 12
        Me.lblInTrasferimento.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'XfrmImportaMdb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(573, 197)
        Me.Controls.Add(Me.lblInTrasferimento)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.btnImporta)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtPercorso)
        Me.Name = "XfrmImportaMdb"
        Me.Text = "Importazione dati ObtaFen Access"
        CType(Me.txtPercorso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPercorso As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents btnImporta As System.Windows.Forms.Button
    Friend WithEvents lblInTrasferimento As System.Windows.Forms.Label
End Class
