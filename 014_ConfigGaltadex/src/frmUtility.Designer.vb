<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUtility
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.Tab = New System.Windows.Forms.TabControl()
        Me.Parametri = New System.Windows.Forms.TabPage()
        Me.btnTest = New System.Windows.Forms.Button()
        Me.btnFolderBackup = New System.Windows.Forms.Button()
        Me.txtPercorsoBackup = New DevExpress.XtraEditors.TextEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPercorsoReport = New DevExpress.XtraEditors.TextEdit()
        Me.txtNomeUser = New DevExpress.XtraEditors.TextEdit()
        Me.txtNomeServer = New DevExpress.XtraEditors.TextEdit()
        Me.btnFolderReport = New System.Windows.Forms.Button()
        Me.btnEsciParametri = New System.Windows.Forms.Button()
        Me.btnOKParametri = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Backup = New System.Windows.Forms.TabPage()
        Me.btnEsciBackup = New System.Windows.Forms.Button()
        Me.btnOkBackup = New System.Windows.Forms.Button()
        Me.lstBoxDb = New System.Windows.Forms.CheckedListBox()
        Me.Tab.SuspendLayout()
        Me.Parametri.SuspendLayout()
        CType(Me.txtPercorsoBackup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPercorsoReport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNomeUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNomeServer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Backup.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab
        '
        Me.Tab.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.Tab.Controls.Add(Me.Parametri)
        Me.Tab.Controls.Add(Me.Backup)
        Me.Tab.HotTrack = True
        Me.Tab.ItemSize = New System.Drawing.Size(56, 40)
        Me.Tab.Location = New System.Drawing.Point(11, 14)
        Me.Tab.Name = "Tab"
        Me.Tab.SelectedIndex = 0
        Me.Tab.Size = New System.Drawing.Size(590, 389)
        Me.Tab.TabIndex = 44
        '
        'Parametri
        '
        Me.Parametri.BackColor = System.Drawing.Color.Gainsboro
        Me.Parametri.Controls.Add(Me.btnTest)
        Me.Parametri.Controls.Add(Me.btnFolderBackup)
        Me.Parametri.Controls.Add(Me.txtPercorsoBackup)
        Me.Parametri.Controls.Add(Me.Label7)
        Me.Parametri.Controls.Add(Me.txtPercorsoReport)
        Me.Parametri.Controls.Add(Me.txtNomeUser)
        Me.Parametri.Controls.Add(Me.txtNomeServer)
        Me.Parametri.Controls.Add(Me.btnFolderReport)
        Me.Parametri.Controls.Add(Me.btnEsciParametri)
        Me.Parametri.Controls.Add(Me.btnOKParametri)
        Me.Parametri.Controls.Add(Me.Label5)
        Me.Parametri.Controls.Add(Me.Label3)
        Me.Parametri.Controls.Add(Me.Label1)
        Me.Parametri.Location = New System.Drawing.Point(4, 44)
        Me.Parametri.Name = "Parametri"
        Me.Parametri.Padding = New System.Windows.Forms.Padding(3)
        Me.Parametri.Size = New System.Drawing.Size(582, 341)
        Me.Parametri.TabIndex = 0
        Me.Parametri.Text = "Parametri"
        '
        'btnTest
        '
        Me.btnTest.Image = My.Resources.Resources.refresh32
        Me.btnTest.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTest.Location = New System.Drawing.Point(225, 222)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(125, 57)
        Me.btnTest.TabIndex = 62
        Me.btnTest.Text = "Test Connessione DB"
        Me.btnTest.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTest.UseVisualStyleBackColor = True
        '
        'btnFolderBackup
        '
        Me.btnFolderBackup.Image = My.Resources.Resources.zoom_16x16
        Me.btnFolderBackup.Location = New System.Drawing.Point(520, 120)
        Me.btnFolderBackup.Name = "btnFolderBackup"
        Me.btnFolderBackup.Size = New System.Drawing.Size(24, 24)
        Me.btnFolderBackup.TabIndex = 61
        Me.btnFolderBackup.UseVisualStyleBackColor = True
        '
        'txtPercorsoBackup
        '
        Me.txtPercorsoBackup.EnterMoveNextControl = True
        Me.txtPercorsoBackup.Location = New System.Drawing.Point(130, 122)
        Me.txtPercorsoBackup.Name = "txtPercorsoBackup"
        Me.txtPercorsoBackup.Size = New System.Drawing.Size(388, 20)
        Me.txtPercorsoBackup.TabIndex = 60
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(19, 126)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(108, 13)
        Me.Label7.TabIndex = 59
        Me.Label7.Text = "Percorso File Backup"
        '
        'txtPercorsoReport
        '
        Me.txtPercorsoReport.EnterMoveNextControl = True
        Me.txtPercorsoReport.Location = New System.Drawing.Point(130, 87)
        Me.txtPercorsoReport.Name = "txtPercorsoReport"
        Me.txtPercorsoReport.Size = New System.Drawing.Size(388, 20)
        Me.txtPercorsoReport.TabIndex = 58
        '
        'txtNomeUser
        '
        Me.txtNomeUser.EnterMoveNextControl = True
        Me.txtNomeUser.Location = New System.Drawing.Point(130, 54)
        Me.txtNomeUser.Name = "txtNomeUser"
        Me.txtNomeUser.Properties.MaxLength = 50
        Me.txtNomeUser.Size = New System.Drawing.Size(388, 20)
        Me.txtNomeUser.TabIndex = 56
        '
        'txtNomeServer
        '
        Me.txtNomeServer.EnterMoveNextControl = True
        Me.txtNomeServer.Location = New System.Drawing.Point(130, 19)
        Me.txtNomeServer.Name = "txtNomeServer"
        Me.txtNomeServer.Properties.MaxLength = 50
        Me.txtNomeServer.Size = New System.Drawing.Size(388, 20)
        Me.txtNomeServer.TabIndex = 54
        '
        'btnFolderReport
        '
        Me.btnFolderReport.Image = My.Resources.Resources.zoom_16x16
        Me.btnFolderReport.Location = New System.Drawing.Point(520, 84)
        Me.btnFolderReport.Name = "btnFolderReport"
        Me.btnFolderReport.Size = New System.Drawing.Size(24, 24)
        Me.btnFolderReport.TabIndex = 51
        Me.btnFolderReport.UseVisualStyleBackColor = True
        '
        'btnEsciParametri
        '
        Me.btnEsciParametri.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsciParametri.Image = My.Resources.Resources.exit32
        Me.btnEsciParametri.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEsciParametri.Location = New System.Drawing.Point(456, 222)
        Me.btnEsciParametri.Name = "btnEsciParametri"
        Me.btnEsciParametri.Size = New System.Drawing.Size(78, 57)
        Me.btnEsciParametri.TabIndex = 50
        Me.btnEsciParametri.Text = "Esci"
        Me.btnEsciParametri.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEsciParametri.UseVisualStyleBackColor = True
        '
        'btnOKParametri
        '
        Me.btnOKParametri.Image = My.Resources.Resources.save_332
        Me.btnOKParametri.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOKParametri.Location = New System.Drawing.Point(40, 222)
        Me.btnOKParametri.Name = "btnOKParametri"
        Me.btnOKParametri.Size = New System.Drawing.Size(80, 57)
        Me.btnOKParametri.TabIndex = 49
        Me.btnOKParametri.Text = "Ok"
        Me.btnOKParametri.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOKParametri.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 13)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "Percorso Report"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "Nome User SQL"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "Nome Server SQL"
        '
        'Backup
        '
        Me.Backup.BackColor = System.Drawing.Color.Gainsboro
        Me.Backup.Controls.Add(Me.btnEsciBackup)
        Me.Backup.Controls.Add(Me.btnOkBackup)
        Me.Backup.Controls.Add(Me.lstBoxDb)
        Me.Backup.Location = New System.Drawing.Point(4, 44)
        Me.Backup.Name = "Backup"
        Me.Backup.Padding = New System.Windows.Forms.Padding(3)
        Me.Backup.Size = New System.Drawing.Size(582, 341)
        Me.Backup.TabIndex = 1
        Me.Backup.Text = "Backup"
        '
        'btnEsciBackup
        '
        Me.btnEsciBackup.BackColor = System.Drawing.Color.Transparent
        Me.btnEsciBackup.Image = My.Resources.Resources.exit32
        Me.btnEsciBackup.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEsciBackup.Location = New System.Drawing.Point(377, 270)
        Me.btnEsciBackup.Name = "btnEsciBackup"
        Me.btnEsciBackup.Size = New System.Drawing.Size(80, 62)
        Me.btnEsciBackup.TabIndex = 2
        Me.btnEsciBackup.Text = "Esci"
        Me.btnEsciBackup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEsciBackup.UseVisualStyleBackColor = False
        '
        'btnOkBackup
        '
        Me.btnOkBackup.Image = My.Resources.Resources.save_332
        Me.btnOkBackup.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOkBackup.Location = New System.Drawing.Point(146, 270)
        Me.btnOkBackup.Name = "btnOkBackup"
        Me.btnOkBackup.Size = New System.Drawing.Size(80, 62)
        Me.btnOkBackup.TabIndex = 1
        Me.btnOkBackup.Text = "Ok"
        Me.btnOkBackup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOkBackup.UseVisualStyleBackColor = True
        '
        'lstBoxDb
        '
        Me.lstBoxDb.CheckOnClick = True
        Me.lstBoxDb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstBoxDb.FormattingEnabled = True
        Me.lstBoxDb.Location = New System.Drawing.Point(6, 6)
        Me.lstBoxDb.Name = "lstBoxDb"
        Me.lstBoxDb.Size = New System.Drawing.Size(570, 256)
        Me.lstBoxDb.TabIndex = 0
        '
        'frmUtility
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(609, 413)
        Me.Controls.Add(Me.Tab)
        Me.Name = "frmUtility"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Utility ObtaFen"
        Me.Tab.ResumeLayout(False)
        Me.Parametri.ResumeLayout(False)
        Me.Parametri.PerformLayout()
        CType(Me.txtPercorsoBackup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPercorsoReport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNomeUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNomeServer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Backup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Tab As System.Windows.Forms.TabControl
    Friend WithEvents Parametri As System.Windows.Forms.TabPage
    Friend WithEvents txtPercorsoReport As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNomeUser As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNomeServer As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnFolderReport As System.Windows.Forms.Button
    Friend WithEvents btnEsciParametri As System.Windows.Forms.Button
    Friend WithEvents btnOKParametri As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Backup As System.Windows.Forms.TabPage
    Friend WithEvents lstBoxDb As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnEsciBackup As System.Windows.Forms.Button
    Friend WithEvents btnOkBackup As System.Windows.Forms.Button
    Friend WithEvents txtPercorsoBackup As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnFolderBackup As System.Windows.Forms.Button
    Friend WithEvents btnTest As System.Windows.Forms.Button
End Class
