<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmElenco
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
        Me.gridElenco = New DevExpress.XtraGrid.GridControl()
        Me.grdElenco = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.lblTitolo = New System.Windows.Forms.Label()
        CType(Me.gridElenco, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdElenco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridElenco
        '
        Me.gridElenco.Location = New System.Drawing.Point(8, 32)
        Me.gridElenco.MainView = Me.grdElenco
        Me.gridElenco.Name = "gridElenco"
        Me.gridElenco.Size = New System.Drawing.Size(708, 398)
        Me.gridElenco.TabIndex = 56
        Me.gridElenco.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdElenco})
        '
        'grdElenco
        '
        Me.grdElenco.GridControl = Me.gridElenco
        Me.grdElenco.GroupPanelText = "Trascinare colonna per eseguire raggruppamento"
        Me.grdElenco.Name = "grdElenco"
        Me.grdElenco.OptionsBehavior.Editable = False
        Me.grdElenco.OptionsView.ShowGroupPanel = False
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(627, 436)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(89, 29)
        Me.btnChiudi.TabIndex = 57
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitolo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.White
        Me.lblTitolo.Location = New System.Drawing.Point(8, 1)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(708, 28)
        Me.lblTitolo.TabIndex = 58
        Me.lblTitolo.Text = "Elenco"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.DimGray
        Me.Appearance.Options.UseBackColor = True
        '
        'XfrmElenco
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(726, 477)
        Me.Controls.Add(Me.lblTitolo)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.gridElenco)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "XfrmElenco"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "XfrmElenco"
        CType(Me.gridElenco, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdElenco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridElenco As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdElenco As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents lblTitolo As System.Windows.Forms.Label
End Class
