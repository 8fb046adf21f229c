<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGriglia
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGriglia))
    Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
    Me.mnuSeleziona = New System.Windows.Forms.ToolStripButton
    Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
    Me.mnuVisualizzazione = New System.Windows.Forms.ToolStripDropDownButton
    Me.mnucaricaVisualizzazione = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuSalvaVisualizzazione = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuSalvaVisualizzazioneCome = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuRispristinaVisualizzazione = New System.Windows.Forms.ToolStripMenuItem
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
    Me.anteprima = New System.Windows.Forms.ToolStripButton
    Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
    Me.Esporta = New System.Windows.Forms.ToolStripButton
    Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
    Me.mnuEsci = New System.Windows.Forms.ToolStripButton
    Me.gridVista = New DevExpress.XtraGrid.GridControl
    Me.grdVista = New DevExpress.XtraGrid.Views.Grid.GridView
    Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
    Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
    Me.ToolStrip2.SuspendLayout()
    CType(Me.gridVista, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.grdVista, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PrintableComponentLink1.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'ToolStrip2
    '
    Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
    Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSeleziona, Me.ToolStripSeparator4, Me.mnuVisualizzazione, Me.ToolStripSeparator2, Me.anteprima, Me.ToolStripSeparator3, Me.Esporta, Me.ToolStripSeparator5, Me.mnuEsci})
    Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
    Me.ToolStrip2.Name = "ToolStrip2"
    Me.ToolStrip2.Size = New System.Drawing.Size(811, 25)
    Me.ToolStrip2.TabIndex = 54
    Me.ToolStrip2.Text = "ToolStrip2"
    '
    'mnuSeleziona
    '
    Me.mnuSeleziona.Image = My.Resources.Resources.tick
    Me.mnuSeleziona.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.mnuSeleziona.Name = "mnuSeleziona"
    Me.mnuSeleziona.Size = New System.Drawing.Size(76, 22)
    Me.mnuSeleziona.Text = "Seleziona"
    '
    'ToolStripSeparator4
    '
    Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
    Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
    '
    'mnuVisualizzazione
    '
    Me.mnuVisualizzazione.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnucaricaVisualizzazione, Me.mnuSalvaVisualizzazione, Me.mnuSalvaVisualizzazioneCome, Me.mnuRispristinaVisualizzazione})
    Me.mnuVisualizzazione.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.mnuVisualizzazione.Name = "mnuVisualizzazione"
    Me.mnuVisualizzazione.Size = New System.Drawing.Size(98, 22)
    Me.mnuVisualizzazione.Text = "Visualizzazione"
    '
    'mnucaricaVisualizzazione
    '
    Me.mnucaricaVisualizzazione.Image = My.Resources.Resources.zoom_16x16
    Me.mnucaricaVisualizzazione.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.mnucaricaVisualizzazione.Name = "mnucaricaVisualizzazione"
    Me.mnucaricaVisualizzazione.Size = New System.Drawing.Size(252, 22)
    Me.mnucaricaVisualizzazione.Text = "Carica visualizzazione"
    Me.mnucaricaVisualizzazione.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.mnucaricaVisualizzazione.ToolTipText = "Carica il file con visualizzazione personalizzata." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
    '
    'mnuSalvaVisualizzazione
    '
    Me.mnuSalvaVisualizzazione.Image = My.Resources.Resources.disk_16x16
    Me.mnuSalvaVisualizzazione.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.mnuSalvaVisualizzazione.Name = "mnuSalvaVisualizzazione"
    Me.mnuSalvaVisualizzazione.Size = New System.Drawing.Size(252, 22)
    Me.mnuSalvaVisualizzazione.Text = "Salva visualizzazione"
    Me.mnuSalvaVisualizzazione.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'mnuSalvaVisualizzazioneCome
    '
    Me.mnuSalvaVisualizzazioneCome.Image = My.Resources.Resources.disk_multiple_16x16
    Me.mnuSalvaVisualizzazioneCome.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.mnuSalvaVisualizzazioneCome.Name = "mnuSalvaVisualizzazioneCome"
    Me.mnuSalvaVisualizzazioneCome.Size = New System.Drawing.Size(252, 22)
    Me.mnuSalvaVisualizzazioneCome.Text = "Salva visualizzazione come..."
    Me.mnuSalvaVisualizzazioneCome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'mnuRispristinaVisualizzazione
    '
    Me.mnuRispristinaVisualizzazione.Image = My.Resources.Resources.zoom_refresh_16x16
    Me.mnuRispristinaVisualizzazione.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.mnuRispristinaVisualizzazione.Name = "mnuRispristinaVisualizzazione"
    Me.mnuRispristinaVisualizzazione.Size = New System.Drawing.Size(252, 22)
    Me.mnuRispristinaVisualizzazione.Text = "Ripristina visualizzazione standard"
    Me.mnuRispristinaVisualizzazione.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'ToolStripSeparator2
    '
    Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
    Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
    '
    'anteprima
    '
    Me.anteprima.Image = My.Resources.Resources.zoom_layer_16x16
    Me.anteprima.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.anteprima.Name = "anteprima"
    Me.anteprima.Size = New System.Drawing.Size(138, 22)
    Me.anteprima.Text = "Anteprima di stampa"
    '
    'ToolStripSeparator3
    '
    Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
    Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
    '
    'Esporta
    '
    Me.Esporta.Image = My.Resources.Resources.file_extension_pdf_16x16
    Me.Esporta.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.Esporta.Name = "Esporta"
    Me.Esporta.Size = New System.Drawing.Size(66, 22)
    Me.Esporta.Text = "Esporta"
    Me.Esporta.Visible = False
    '
    'ToolStripSeparator5
    '
    Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
    Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
    Me.ToolStripSeparator5.Visible = False
    '
    'mnuEsci
    '
    Me.mnuEsci.Image = My.Resources.Resources.door_in_16x16
    Me.mnuEsci.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.mnuEsci.Name = "mnuEsci"
    Me.mnuEsci.Size = New System.Drawing.Size(47, 22)
    Me.mnuEsci.Text = "Esci"
    '
    'gridVista
    '
    Me.gridVista.Dock = System.Windows.Forms.DockStyle.Fill
    Me.gridVista.Location = New System.Drawing.Point(0, 25)
    Me.gridVista.MainView = Me.grdVista
    Me.gridVista.Name = "gridVista"
    Me.gridVista.Size = New System.Drawing.Size(811, 507)
    Me.gridVista.TabIndex = 55
    Me.gridVista.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdVista})
    '
    'grdVista
    '
    Me.grdVista.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.grdVista.Appearance.FocusedRow.Options.UseBackColor = True
    Me.grdVista.GridControl = Me.gridVista
    Me.grdVista.GroupPanelText = "Trascinare colonna per eseguire raggruppamento"
    Me.grdVista.Name = "grdVista"
    Me.grdVista.OptionsBehavior.Editable = False
    Me.grdVista.OptionsView.ShowAutoFilterRow = True
    '
    'PrintingSystem1
    '
    Me.PrintingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink1})
    '
    'PrintableComponentLink1
    '
    Me.PrintableComponentLink1.Component = Me.gridVista
    Me.PrintableComponentLink1.ImageCollection.ImageStream = CType(resources.GetObject("PrintableComponentLink1.ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
    Me.PrintableComponentLink1.PrintingSystemBase = Me.PrintingSystem1
    '
    'frmGriglia
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(811, 532)
    Me.Controls.Add(Me.gridVista)
    Me.Controls.Add(Me.ToolStrip2)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
    Me.Name = "frmGriglia"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "frmGriglia"
    Me.ToolStrip2.ResumeLayout(False)
    Me.ToolStrip2.PerformLayout()
    CType(Me.gridVista, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.grdVista, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PrintableComponentLink1.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
  Friend WithEvents mnuSeleziona As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents mnuVisualizzazione As System.Windows.Forms.ToolStripDropDownButton
  Friend WithEvents mnucaricaVisualizzazione As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuSalvaVisualizzazione As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuSalvaVisualizzazioneCome As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuRispristinaVisualizzazione As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents anteprima As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents Esporta As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents mnuEsci As System.Windows.Forms.ToolStripButton
  Friend WithEvents gridVista As DevExpress.XtraGrid.GridControl
  Friend WithEvents grdVista As DevExpress.XtraGrid.Views.Grid.GridView
  Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
  Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
End Class
