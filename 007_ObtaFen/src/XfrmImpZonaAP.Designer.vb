<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmImpZonaAP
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
        Me.chkListAgenti = New System.Windows.Forms.CheckedListBox()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.btnImporta = New System.Windows.Forms.Button()
        Me.btnDeseleziona = New System.Windows.Forms.Button()
        Me.btnSeleziona = New System.Windows.Forms.Button()
        Me.btnCarica = New System.Windows.Forms.Button()
        Me.gsPrint = New System.Windows.Forms.PrintDialog()
        Me.grpImportazione = New System.Windows.Forms.GroupBox()
        Me.lblScuola = New System.Windows.Forms.Label()
        Me.lblAgente = New System.Windows.Forms.Label()
        Me.grpImportazione.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkListAgenti
        '
        Me.chkListAgenti.CheckOnClick = True
        Me.chkListAgenti.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.chkListAgenti.FormattingEnabled = True
        Me.chkListAgenti.Location = New System.Drawing.Point(12, 56)
        Me.chkListAgenti.Name = "chkListAgenti"
        Me.chkListAgenti.Size = New System.Drawing.Size(498, 212)
        Me.chkListAgenti.Sorted = True
        Me.chkListAgenti.TabIndex = 0
        '
        'btnEsci
        '
        Me.btnEsci.Image = My.Resources.Resources.exit32
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(371, 394)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(135, 41)
        Me.btnEsci.TabIndex = 8
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'btnLog
        '
        Me.btnLog.Image = My.Resources.Resources.printer32
        Me.btnLog.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLog.Location = New System.Drawing.Point(190, 394)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(135, 41)
        Me.btnLog.TabIndex = 7
        Me.btnLog.Text = "Stampa Log"
        Me.btnLog.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLog.UseVisualStyleBackColor = True
        '
        'btnImporta
        '
        Me.btnImporta.Image = My.Resources.Resources.save_332
        Me.btnImporta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImporta.Location = New System.Drawing.Point(14, 394)
        Me.btnImporta.Name = "btnImporta"
        Me.btnImporta.Size = New System.Drawing.Size(135, 41)
        Me.btnImporta.TabIndex = 6
        Me.btnImporta.Text = "Salva Importazione"
        Me.btnImporta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImporta.UseVisualStyleBackColor = True
        '
        'btnDeseleziona
        '
        Me.btnDeseleziona.Image = My.Resources.Resources.deseleziona_User24
        Me.btnDeseleziona.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeseleziona.Location = New System.Drawing.Point(138, 274)
        Me.btnDeseleziona.Name = "btnDeseleziona"
        Me.btnDeseleziona.Size = New System.Drawing.Size(120, 33)
        Me.btnDeseleziona.TabIndex = 3
        Me.btnDeseleziona.Text = "Deseleziona tutti"
        Me.btnDeseleziona.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeseleziona.UseVisualStyleBackColor = True
        '
        'btnSeleziona
        '
        Me.btnSeleziona.Image = My.Resources.Resources.seleziona_user24
        Me.btnSeleziona.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSeleziona.Location = New System.Drawing.Point(12, 274)
        Me.btnSeleziona.Name = "btnSeleziona"
        Me.btnSeleziona.Size = New System.Drawing.Size(120, 33)
        Me.btnSeleziona.TabIndex = 2
        Me.btnSeleziona.Text = "Seleziona Tutti"
        Me.btnSeleziona.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSeleziona.UseVisualStyleBackColor = True
        '
        'btnCarica
        '
        Me.btnCarica.Image = My.Resources.Resources.Import32
        Me.btnCarica.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCarica.Location = New System.Drawing.Point(12, 7)
        Me.btnCarica.Name = "btnCarica"
        Me.btnCarica.Size = New System.Drawing.Size(202, 38)
        Me.btnCarica.TabIndex = 1
        Me.btnCarica.Text = "Carica dati da anno precedente"
        Me.btnCarica.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCarica.UseVisualStyleBackColor = True
        '
        'gsPrint
        '
        Me.gsPrint.UseEXDialog = True
        '
        'grpImportazione
        '
        Me.grpImportazione.Controls.Add(Me.lblScuola)
        Me.grpImportazione.Controls.Add(Me.lblAgente)
        Me.grpImportazione.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpImportazione.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.grpImportazione.Location = New System.Drawing.Point(12, 320)
        Me.grpImportazione.Name = "grpImportazione"
        Me.grpImportazione.Size = New System.Drawing.Size(492, 66)
        Me.grpImportazione.TabIndex = 9
        Me.grpImportazione.TabStop = False
        Me.grpImportazione.Text = "Dati in importazione"
        '
        'lblScuola
        '
        Me.lblScuola.Location = New System.Drawing.Point(6, 40)
        Me.lblScuola.Name = "lblScuola"
        Me.lblScuola.Size = New System.Drawing.Size(477, 20)
        Me.lblScuola.TabIndex = 7
        '
        'lblAgente
        '
        Me.lblAgente.Location = New System.Drawing.Point(6, 18)
        Me.lblAgente.Name = "lblAgente"
        Me.lblAgente.Size = New System.Drawing.Size(477, 20)
        Me.lblAgente.TabIndex = 6
        '
        'XfrmImpZonaAP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(517, 447)
        Me.Controls.Add(Me.grpImportazione)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.btnLog)
        Me.Controls.Add(Me.btnImporta)
        Me.Controls.Add(Me.btnDeseleziona)
        Me.Controls.Add(Me.btnSeleziona)
        Me.Controls.Add(Me.btnCarica)
        Me.Controls.Add(Me.chkListAgenti)
        Me.Name = "XfrmImpZonaAP"
        Me.Text = "Importazione agenti anno precedente"
        Me.grpImportazione.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chkListAgenti As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnCarica As System.Windows.Forms.Button
    Friend WithEvents btnSeleziona As System.Windows.Forms.Button
    Friend WithEvents btnDeseleziona As System.Windows.Forms.Button
    Friend WithEvents btnImporta As System.Windows.Forms.Button
    Friend WithEvents btnLog As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents gsPrint As System.Windows.Forms.PrintDialog
    Friend WithEvents grpImportazione As System.Windows.Forms.GroupBox
    Friend WithEvents lblScuola As System.Windows.Forms.Label
    Friend WithEvents lblAgente As System.Windows.Forms.Label
End Class
