<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Strumenti_Inizializza_Articoli
    Inherits DevComponents.DotNetBar.OfficeForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Strumenti_Inizializza_Articoli))
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.ReflectionImage1 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.Label_NUM_CODICI_DA_ANALIZZARE = New DevComponents.DotNetBar.LabelX()
        Me.Label_dettaglio = New DevComponents.DotNetBar.LabelX()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX1.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX1.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX1.Image = CType(resources.GetObject("LabelX1.Image"), System.Drawing.Image)
        Me.LabelX1.Location = New System.Drawing.Point(3, 4)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(694, 34)
        Me.LabelX1.TabIndex = 95
        Me.LabelX1.Text = "INIZIALIZZAZIONE ARCHIVI ARTICOLI"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'ReflectionImage1
        '
        '
        '
        '
        Me.ReflectionImage1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage1.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.ReflectionImage1.Image = CType(resources.GetObject("ReflectionImage1.Image"), System.Drawing.Image)
        Me.ReflectionImage1.Location = New System.Drawing.Point(3, 46)
        Me.ReflectionImage1.Margin = New System.Windows.Forms.Padding(4)
        Me.ReflectionImage1.Name = "ReflectionImage1"
        Me.ReflectionImage1.Size = New System.Drawing.Size(267, 141)
        Me.ReflectionImage1.TabIndex = 96
        '
        'Label_NUM_CODICI_DA_ANALIZZARE
        '
        Me.Label_NUM_CODICI_DA_ANALIZZARE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_NUM_CODICI_DA_ANALIZZARE.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_NUM_CODICI_DA_ANALIZZARE.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_NUM_CODICI_DA_ANALIZZARE.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.Label_NUM_CODICI_DA_ANALIZZARE.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_NUM_CODICI_DA_ANALIZZARE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_NUM_CODICI_DA_ANALIZZARE.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Label_NUM_CODICI_DA_ANALIZZARE.Font = New System.Drawing.Font("Tahoma", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_NUM_CODICI_DA_ANALIZZARE.ForeColor = System.Drawing.Color.Navy
        Me.Label_NUM_CODICI_DA_ANALIZZARE.Image = CType(resources.GetObject("Label_NUM_CODICI_DA_ANALIZZARE.Image"), System.Drawing.Image)
        Me.Label_NUM_CODICI_DA_ANALIZZARE.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Label_NUM_CODICI_DA_ANALIZZARE.Location = New System.Drawing.Point(268, 46)
        Me.Label_NUM_CODICI_DA_ANALIZZARE.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Label_NUM_CODICI_DA_ANALIZZARE.Name = "Label_NUM_CODICI_DA_ANALIZZARE"
        Me.Label_NUM_CODICI_DA_ANALIZZARE.Size = New System.Drawing.Size(429, 60)
        Me.Label_NUM_CODICI_DA_ANALIZZARE.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.Label_NUM_CODICI_DA_ANALIZZARE.TabIndex = 97
        Me.Label_NUM_CODICI_DA_ANALIZZARE.Text = "ANALISI DATI IN CORSO"
        Me.Label_NUM_CODICI_DA_ANALIZZARE.TextAlignment = System.Drawing.StringAlignment.Center
        Me.Label_NUM_CODICI_DA_ANALIZZARE.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.Label_NUM_CODICI_DA_ANALIZZARE.WordWrap = True
        '
        'Label_dettaglio
        '
        Me.Label_dettaglio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_dettaglio.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_dettaglio.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_dettaglio.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.Label_dettaglio.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_dettaglio.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_dettaglio.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Label_dettaglio.Font = New System.Drawing.Font("Tahoma", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_dettaglio.ForeColor = System.Drawing.Color.Navy
        Me.Label_dettaglio.Image = CType(resources.GetObject("Label_dettaglio.Image"), System.Drawing.Image)
        Me.Label_dettaglio.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Label_dettaglio.Location = New System.Drawing.Point(268, 114)
        Me.Label_dettaglio.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Label_dettaglio.Name = "Label_dettaglio"
        Me.Label_dettaglio.Size = New System.Drawing.Size(429, 73)
        Me.Label_dettaglio.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.Label_dettaglio.TabIndex = 98
        Me.Label_dettaglio.Text = "---"
        Me.Label_dettaglio.TextAlignment = System.Drawing.StringAlignment.Center
        Me.Label_dettaglio.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.Label_dettaglio.WordWrap = True
        '
        'Frm_Strumenti_Inizializza_Articoli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(698, 189)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label_dettaglio)
        Me.Controls.Add(Me.Label_NUM_CODICI_DA_ANALIZZARE)
        Me.Controls.Add(Me.ReflectionImage1)
        Me.Controls.Add(Me.LabelX1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Strumenti_Inizializza_Articoli"
        Me.Text = "SINCRONIZZAZIONE "
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ReflectionImage1 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents Label_NUM_CODICI_DA_ANALIZZARE As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label_dettaglio As DevComponents.DotNetBar.LabelX
End Class
