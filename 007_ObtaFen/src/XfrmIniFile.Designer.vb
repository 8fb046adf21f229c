<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmIniFile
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
        Me.txtNomeServer = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNomeUser = New DevExpress.XtraEditors.TextEdit()
        Me.txtPercorsoReport = New DevExpress.XtraEditors.TextEdit()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnFolder = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPercorsoBackup = New DevExpress.XtraEditors.TextEdit()
        Me.btnFolderBackup = New System.Windows.Forms.Button()
        CType(Me.txtNomeServer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNomeUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPercorsoReport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPercorsoBackup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtNomeServer
        '
        Me.txtNomeServer.EnterMoveNextControl = True
        Me.txtNomeServer.Location = New System.Drawing.Point(139, 21)
        Me.txtNomeServer.Name = "txtNomeServer"
        Me.txtNomeServer.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtNomeServer.Properties.MaxLength = 50
        Me.txtNomeServer.Size = New System.Drawing.Size(388, 20)
        Me.txtNomeServer.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Percorso Report"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Nome User SQL"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Nome Server SQL"
        '
        'txtNomeUser
        '
        Me.txtNomeUser.EnterMoveNextControl = True
        Me.txtNomeUser.Location = New System.Drawing.Point(139, 54)
        Me.txtNomeUser.Name = "txtNomeUser"
        Me.txtNomeUser.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtNomeUser.Properties.MaxLength = 50
        Me.txtNomeUser.Size = New System.Drawing.Size(388, 20)
        Me.txtNomeUser.TabIndex = 21
        '
        'txtPercorsoReport
        '
        Me.txtPercorsoReport.EnterMoveNextControl = True
        Me.txtPercorsoReport.Location = New System.Drawing.Point(139, 85)
        Me.txtPercorsoReport.Name = "txtPercorsoReport"
        Me.txtPercorsoReport.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtPercorsoReport.Properties.MaxLength = 100
        Me.txtPercorsoReport.Size = New System.Drawing.Size(388, 20)
        Me.txtPercorsoReport.TabIndex = 23
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Image = Global.ObtaFen.My.Resources.Resources.Close_window32
        Me.btnEsci.Location = New System.Drawing.Point(389, 179)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(78, 49)
        Me.btnEsci.TabIndex = 25
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Image = Global.ObtaFen.My.Resources.Resources.save_332
        Me.btnOK.Location = New System.Drawing.Point(109, 179)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 49)
        Me.btnOK.TabIndex = 24
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'FolderBrowser
        '
        Me.FolderBrowser.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'btnFolder
        '
        Me.btnFolder.Image = Global.ObtaFen.My.Resources.Resources.zoom_16x16
        Me.btnFolder.Location = New System.Drawing.Point(532, 82)
        Me.btnFolder.Name = "btnFolder"
        Me.btnFolder.Size = New System.Drawing.Size(24, 24)
        Me.btnFolder.TabIndex = 26
        Me.btnFolder.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 124)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 13)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Percorso Backup"
        '
        'txtPercorsoBackup
        '
        Me.txtPercorsoBackup.EnterMoveNextControl = True
        Me.txtPercorsoBackup.Location = New System.Drawing.Point(139, 117)
        Me.txtPercorsoBackup.Name = "txtPercorsoBackup"
        Me.txtPercorsoBackup.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtPercorsoBackup.Properties.MaxLength = 100
        Me.txtPercorsoBackup.Size = New System.Drawing.Size(388, 20)
        Me.txtPercorsoBackup.TabIndex = 30
        '
        'btnFolderBackup
        '
        Me.btnFolderBackup.Image = Global.ObtaFen.My.Resources.Resources.zoom_16x16
        Me.btnFolderBackup.Location = New System.Drawing.Point(532, 114)
        Me.btnFolderBackup.Name = "btnFolderBackup"
        Me.btnFolderBackup.Size = New System.Drawing.Size(24, 24)
        Me.btnFolderBackup.TabIndex = 31
        Me.btnFolderBackup.UseVisualStyleBackColor = True
        '
        'XfrmIniFile
        '
        Me.ActiveGlowColor = System.Drawing.Color.Empty
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(581, 253)
        Me.Controls.Add(Me.btnFolderBackup)
        Me.Controls.Add(Me.txtPercorsoBackup)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnFolder)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtPercorsoReport)
        Me.Controls.Add(Me.txtNomeUser)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNomeServer)
        Me.FormBorderEffect = DevExpress.XtraEditors.FormBorderEffect.Shadow
        Me.InactiveGlowColor = System.Drawing.Color.Empty
        Me.Name = "XfrmIniFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "File Configurazione "
        CType(Me.txtNomeServer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNomeUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPercorsoReport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPercorsoBackup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNomeServer As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNomeUser As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPercorsoReport As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnFolder As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPercorsoBackup As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnFolderBackup As System.Windows.Forms.Button
End Class
