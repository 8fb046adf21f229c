<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmDownloadAdo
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
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.lblMessaggio = New System.Windows.Forms.Label()
        Me.btnScarica = New System.Windows.Forms.Button()
        Me.lblNomeFile = New System.Windows.Forms.Label()
        Me.lblContAttuale = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblDaImp = New System.Windows.Forms.Label()
        Me.lblContRemoto = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnScaricaAll = New System.Windows.Forms.Button()
        Me.chkStampaAutomatica = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnEsci
        '
        Me.btnEsci.AutoSize = True
        Me.btnEsci.Image = My.Resources.Resources.Close_window32
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEsci.Location = New System.Drawing.Point(663, 214)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(114, 65)
        Me.btnEsci.TabIndex = 1
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'lblMessaggio
        '
        Me.lblMessaggio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMessaggio.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblMessaggio.Location = New System.Drawing.Point(218, 96)
        Me.lblMessaggio.Name = "lblMessaggio"
        Me.lblMessaggio.Size = New System.Drawing.Size(569, 23)
        Me.lblMessaggio.TabIndex = 3
        Me.lblMessaggio.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnScarica
        '
        Me.btnScarica.Image = My.Resources.Resources.download_run
        Me.btnScarica.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnScarica.Location = New System.Drawing.Point(218, 214)
        Me.btnScarica.Name = "btnScarica"
        Me.btnScarica.Size = New System.Drawing.Size(114, 65)
        Me.btnScarica.TabIndex = 0
        Me.btnScarica.Text = "Scarica Adozioni"
        Me.btnScarica.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnScarica.UseVisualStyleBackColor = True
        '
        'lblNomeFile
        '
        Me.lblNomeFile.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblNomeFile.Location = New System.Drawing.Point(215, 55)
        Me.lblNomeFile.Name = "lblNomeFile"
        Me.lblNomeFile.Size = New System.Drawing.Size(573, 26)
        Me.lblNomeFile.TabIndex = 5
        Me.lblNomeFile.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblContAttuale
        '
        Me.lblContAttuale.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContAttuale.Location = New System.Drawing.Point(149, 37)
        Me.lblContAttuale.Name = "lblContAttuale"
        Me.lblContAttuale.Size = New System.Drawing.Size(23, 13)
        Me.lblContAttuale.TabIndex = 6
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblDaImp)
        Me.GroupBox1.Controls.Add(Me.lblContRemoto)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblContAttuale)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 159)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Riepilogo Import"
        '
        'lblDaImp
        '
        Me.lblDaImp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaImp.Location = New System.Drawing.Point(149, 121)
        Me.lblDaImp.Name = "lblDaImp"
        Me.lblDaImp.Size = New System.Drawing.Size(23, 13)
        Me.lblDaImp.TabIndex = 11
        '
        'lblContRemoto
        '
        Me.lblContRemoto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContRemoto.Location = New System.Drawing.Point(149, 78)
        Me.lblContRemoto.Name = "lblContRemoto"
        Me.lblContRemoto.Size = New System.Drawing.Size(27, 13)
        Me.lblContRemoto.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "File ancora da importare n° "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Ultimo file pubblicato n°"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Ultimo file importato n°"
        '
        'btnScaricaAll
        '
        Me.btnScaricaAll.Image = My.Resources.Resources.download_run
        Me.btnScaricaAll.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnScaricaAll.Location = New System.Drawing.Point(443, 214)
        Me.btnScaricaAll.Name = "btnScaricaAll"
        Me.btnScaricaAll.Size = New System.Drawing.Size(114, 65)
        Me.btnScaricaAll.TabIndex = 8
        Me.btnScaricaAll.Text = "Scarica Tutti i File Adozioni"
        Me.btnScaricaAll.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnScaricaAll.UseVisualStyleBackColor = True
        '
        'chkStampaAutomatica
        '
        Me.chkStampaAutomatica.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkStampaAutomatica.Location = New System.Drawing.Point(4, 191)
        Me.chkStampaAutomatica.Name = "chkStampaAutomatica"
        Me.chkStampaAutomatica.Size = New System.Drawing.Size(200, 42)
        Me.chkStampaAutomatica.TabIndex = 11
        Me.chkStampaAutomatica.Text = "Stampa report scuole solo alla fine dell'import"
        Me.chkStampaAutomatica.UseVisualStyleBackColor = True
        '
        'XfrmDownloadAdo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 293)
        Me.Controls.Add(Me.chkStampaAutomatica)
        Me.Controls.Add(Me.btnScaricaAll)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblNomeFile)
        Me.Controls.Add(Me.lblMessaggio)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.btnScarica)
        Me.KeyPreview = True
        Me.Name = "XfrmDownloadAdo"
        Me.Text = "XfrmDownloadAdo"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnScarica As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents lblMessaggio As System.Windows.Forms.Label
    Friend WithEvents lblNomeFile As System.Windows.Forms.Label
    Friend WithEvents lblContAttuale As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDaImp As System.Windows.Forms.Label
    Friend WithEvents lblContRemoto As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnScaricaAll As System.Windows.Forms.Button
    Friend WithEvents chkStampaAutomatica As System.Windows.Forms.CheckBox
End Class
