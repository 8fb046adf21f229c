<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Recupero_Dati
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Recupero_Dati))
        Me.ReflectionImage1 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.ProgressBarX1 = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.Label_NUM_CODICI_DA_ANALIZZARE = New DevComponents.DotNetBar.LabelX()
        Me.Label_INFOGENERALE = New DevComponents.DotNetBar.LabelX()
        Me.Label_ANALISI_CODICI_CONTATORE = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.Label_MAPPA_INSERITI = New DevComponents.DotNetBar.LabelX()
        Me.Label_MappaClasse = New DevComponents.DotNetBar.LabelX()
        Me.Label_ANA_INSERITI = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.Label_ORARIO_INSERITI = New DevComponents.DotNetBar.LabelX()
        Me.SuspendLayout()
        '
        'ReflectionImage1
        '
        '
        '
        '
        Me.ReflectionImage1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage1.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.ReflectionImage1.Image = CType(resources.GetObject("ReflectionImage1.Image"), System.Drawing.Image)
        Me.ReflectionImage1.Location = New System.Drawing.Point(11, 47)
        Me.ReflectionImage1.Margin = New System.Windows.Forms.Padding(4)
        Me.ReflectionImage1.Name = "ReflectionImage1"
        Me.ReflectionImage1.Size = New System.Drawing.Size(267, 141)
        Me.ReflectionImage1.TabIndex = 91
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
        Me.LabelX1.Location = New System.Drawing.Point(11, 5)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(694, 34)
        Me.LabelX1.TabIndex = 94
        Me.LabelX1.Text = "RICOSTRUZIONE INDICI IN CORSO"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'ProgressBarX1
        '
        '
        '
        '
        Me.ProgressBarX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressBarX1.Location = New System.Drawing.Point(11, 196)
        Me.ProgressBarX1.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBarX1.Name = "ProgressBarX1"
        Me.ProgressBarX1.ProgressType = DevComponents.DotNetBar.eProgressItemType.Marquee
        Me.ProgressBarX1.Size = New System.Drawing.Size(694, 27)
        Me.ProgressBarX1.TabIndex = 95
        Me.ProgressBarX1.Text = "ProgressBarX1"
        '
        'Label_NUM_CODICI_DA_ANALIZZARE
        '
        Me.Label_NUM_CODICI_DA_ANALIZZARE.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_NUM_CODICI_DA_ANALIZZARE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_NUM_CODICI_DA_ANALIZZARE.Font = New System.Drawing.Font("Tahoma", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_NUM_CODICI_DA_ANALIZZARE.ForeColor = System.Drawing.Color.Navy
        Me.Label_NUM_CODICI_DA_ANALIZZARE.Image = CType(resources.GetObject("Label_NUM_CODICI_DA_ANALIZZARE.Image"), System.Drawing.Image)
        Me.Label_NUM_CODICI_DA_ANALIZZARE.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Label_NUM_CODICI_DA_ANALIZZARE.Location = New System.Drawing.Point(297, 89)
        Me.Label_NUM_CODICI_DA_ANALIZZARE.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Label_NUM_CODICI_DA_ANALIZZARE.Name = "Label_NUM_CODICI_DA_ANALIZZARE"
        Me.Label_NUM_CODICI_DA_ANALIZZARE.Size = New System.Drawing.Size(409, 99)
        Me.Label_NUM_CODICI_DA_ANALIZZARE.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Label_NUM_CODICI_DA_ANALIZZARE.TabIndex = 96
        Me.Label_NUM_CODICI_DA_ANALIZZARE.Text = "NUMERO CODICI DA ANALIZZARE"
        Me.Label_NUM_CODICI_DA_ANALIZZARE.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.Label_NUM_CODICI_DA_ANALIZZARE.WordWrap = True
        '
        'Label_INFOGENERALE
        '
        Me.Label_INFOGENERALE.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_INFOGENERALE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_INFOGENERALE.Font = New System.Drawing.Font("Tahoma", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_INFOGENERALE.ForeColor = System.Drawing.Color.Navy
        Me.Label_INFOGENERALE.Image = CType(resources.GetObject("Label_INFOGENERALE.Image"), System.Drawing.Image)
        Me.Label_INFOGENERALE.Location = New System.Drawing.Point(297, 47)
        Me.Label_INFOGENERALE.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Label_INFOGENERALE.Name = "Label_INFOGENERALE"
        Me.Label_INFOGENERALE.Size = New System.Drawing.Size(408, 34)
        Me.Label_INFOGENERALE.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Label_INFOGENERALE.TabIndex = 97
        Me.Label_INFOGENERALE.Text = "<b>Inizializzazione</b>"
        Me.Label_INFOGENERALE.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.Label_INFOGENERALE.WordWrap = True
        '
        'Label_ANALISI_CODICI_CONTATORE
        '
        Me.Label_ANALISI_CODICI_CONTATORE.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_ANALISI_CODICI_CONTATORE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_ANALISI_CODICI_CONTATORE.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ANALISI_CODICI_CONTATORE.ForeColor = System.Drawing.Color.Navy
        Me.Label_ANALISI_CODICI_CONTATORE.Image = CType(resources.GetObject("Label_ANALISI_CODICI_CONTATORE.Image"), System.Drawing.Image)
        Me.Label_ANALISI_CODICI_CONTATORE.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Label_ANALISI_CODICI_CONTATORE.Location = New System.Drawing.Point(12, 231)
        Me.Label_ANALISI_CODICI_CONTATORE.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Label_ANALISI_CODICI_CONTATORE.Name = "Label_ANALISI_CODICI_CONTATORE"
        Me.Label_ANALISI_CODICI_CONTATORE.Size = New System.Drawing.Size(172, 77)
        Me.Label_ANALISI_CODICI_CONTATORE.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Label_ANALISI_CODICI_CONTATORE.TabIndex = 98
        Me.Label_ANALISI_CODICI_CONTATORE.Text = "ANALISI DEI CODICI  0 SU 0"
        Me.Label_ANALISI_CODICI_CONTATORE.TextAlignment = System.Drawing.StringAlignment.Center
        Me.Label_ANALISI_CODICI_CONTATORE.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.Label_ANALISI_CODICI_CONTATORE.WordWrap = True
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX2.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX2.BackgroundStyle.BorderColor = System.Drawing.Color.Navy
        Me.LabelX2.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX2.BackgroundStyle.BorderLeftWidth = 1
        Me.LabelX2.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX2.BackgroundStyle.BorderRightWidth = 1
        Me.LabelX2.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX2.BackgroundStyle.BorderTopWidth = 1
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.Navy
        Me.LabelX2.Image = CType(resources.GetObject("LabelX2.Image"), System.Drawing.Image)
        Me.LabelX2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.LabelX2.Location = New System.Drawing.Point(190, 231)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(515, 77)
        Me.LabelX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.LabelX2.TabIndex = 99
        Me.LabelX2.Text = "-----"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        Me.LabelX2.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelX2.WordWrap = True
        '
        'Label_MAPPA_INSERITI
        '
        Me.Label_MAPPA_INSERITI.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_MAPPA_INSERITI.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_MAPPA_INSERITI.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_MAPPA_INSERITI.ForeColor = System.Drawing.Color.Green
        Me.Label_MAPPA_INSERITI.Image = CType(resources.GetObject("Label_MAPPA_INSERITI.Image"), System.Drawing.Image)
        Me.Label_MAPPA_INSERITI.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Label_MAPPA_INSERITI.Location = New System.Drawing.Point(11, 316)
        Me.Label_MAPPA_INSERITI.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Label_MAPPA_INSERITI.Name = "Label_MAPPA_INSERITI"
        Me.Label_MAPPA_INSERITI.Size = New System.Drawing.Size(172, 77)
        Me.Label_MAPPA_INSERITI.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Label_MAPPA_INSERITI.TabIndex = 100
        Me.Label_MAPPA_INSERITI.Text = "MAPPA INSERITI 0"
        Me.Label_MAPPA_INSERITI.TextAlignment = System.Drawing.StringAlignment.Center
        Me.Label_MAPPA_INSERITI.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.Label_MAPPA_INSERITI.WordWrap = True
        '
        'Label_MappaClasse
        '
        Me.Label_MappaClasse.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_MappaClasse.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_MappaClasse.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_MappaClasse.BackgroundStyle.BorderColor = System.Drawing.Color.Navy
        Me.Label_MappaClasse.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_MappaClasse.BackgroundStyle.BorderLeftWidth = 1
        Me.Label_MappaClasse.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_MappaClasse.BackgroundStyle.BorderRightWidth = 1
        Me.Label_MappaClasse.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_MappaClasse.BackgroundStyle.BorderTopWidth = 1
        Me.Label_MappaClasse.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_MappaClasse.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_MappaClasse.ForeColor = System.Drawing.Color.Navy
        Me.Label_MappaClasse.Image = CType(resources.GetObject("Label_MappaClasse.Image"), System.Drawing.Image)
        Me.Label_MappaClasse.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Label_MappaClasse.Location = New System.Drawing.Point(190, 316)
        Me.Label_MappaClasse.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Label_MappaClasse.Name = "Label_MappaClasse"
        Me.Label_MappaClasse.Size = New System.Drawing.Size(515, 77)
        Me.Label_MappaClasse.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Label_MappaClasse.TabIndex = 101
        Me.Label_MappaClasse.Text = "-----"
        Me.Label_MappaClasse.TextAlignment = System.Drawing.StringAlignment.Center
        Me.Label_MappaClasse.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.Label_MappaClasse.WordWrap = True
        '
        'Label_ANA_INSERITI
        '
        Me.Label_ANA_INSERITI.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_ANA_INSERITI.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_ANA_INSERITI.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ANA_INSERITI.ForeColor = System.Drawing.Color.Green
        Me.Label_ANA_INSERITI.Image = CType(resources.GetObject("Label_ANA_INSERITI.Image"), System.Drawing.Image)
        Me.Label_ANA_INSERITI.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Label_ANA_INSERITI.Location = New System.Drawing.Point(13, 492)
        Me.Label_ANA_INSERITI.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Label_ANA_INSERITI.Name = "Label_ANA_INSERITI"
        Me.Label_ANA_INSERITI.Size = New System.Drawing.Size(172, 77)
        Me.Label_ANA_INSERITI.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Label_ANA_INSERITI.TabIndex = 102
        Me.Label_ANA_INSERITI.Text = "ANAGRAFICA INSERITI 0"
        Me.Label_ANA_INSERITI.TextAlignment = System.Drawing.StringAlignment.Center
        Me.Label_ANA_INSERITI.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.Label_ANA_INSERITI.WordWrap = True
        '
        'LabelX5
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX5.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX5.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX5.BackgroundStyle.BorderColor = System.Drawing.Color.Navy
        Me.LabelX5.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX5.BackgroundStyle.BorderLeftWidth = 1
        Me.LabelX5.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX5.BackgroundStyle.BorderRightWidth = 1
        Me.LabelX5.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX5.BackgroundStyle.BorderTopWidth = 1
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX5.ForeColor = System.Drawing.Color.Navy
        Me.LabelX5.Image = CType(resources.GetObject("LabelX5.Image"), System.Drawing.Image)
        Me.LabelX5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.LabelX5.Location = New System.Drawing.Point(191, 492)
        Me.LabelX5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(515, 77)
        Me.LabelX5.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.LabelX5.TabIndex = 103
        Me.LabelX5.Text = "-----"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Center
        Me.LabelX5.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelX5.WordWrap = True
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX4.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX4.BackgroundStyle.BorderColor = System.Drawing.Color.Navy
        Me.LabelX4.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX4.BackgroundStyle.BorderLeftWidth = 1
        Me.LabelX4.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX4.BackgroundStyle.BorderRightWidth = 1
        Me.LabelX4.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX4.BackgroundStyle.BorderTopWidth = 1
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX4.ForeColor = System.Drawing.Color.Navy
        Me.LabelX4.Image = CType(resources.GetObject("LabelX4.Image"), System.Drawing.Image)
        Me.LabelX4.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.LabelX4.Location = New System.Drawing.Point(191, 401)
        Me.LabelX4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(515, 77)
        Me.LabelX4.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.LabelX4.TabIndex = 105
        Me.LabelX4.Text = "-----"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Center
        Me.LabelX4.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelX4.WordWrap = True
        '
        'Label_ORARIO_INSERITI
        '
        Me.Label_ORARIO_INSERITI.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_ORARIO_INSERITI.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_ORARIO_INSERITI.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ORARIO_INSERITI.ForeColor = System.Drawing.Color.Green
        Me.Label_ORARIO_INSERITI.Image = CType(resources.GetObject("Label_ORARIO_INSERITI.Image"), System.Drawing.Image)
        Me.Label_ORARIO_INSERITI.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Label_ORARIO_INSERITI.Location = New System.Drawing.Point(12, 401)
        Me.Label_ORARIO_INSERITI.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Label_ORARIO_INSERITI.Name = "Label_ORARIO_INSERITI"
        Me.Label_ORARIO_INSERITI.Size = New System.Drawing.Size(172, 77)
        Me.Label_ORARIO_INSERITI.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Label_ORARIO_INSERITI.TabIndex = 104
        Me.Label_ORARIO_INSERITI.Text = "ORARIO INSERITI 0"
        Me.Label_ORARIO_INSERITI.TextAlignment = System.Drawing.StringAlignment.Center
        Me.Label_ORARIO_INSERITI.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.Label_ORARIO_INSERITI.WordWrap = True
        '
        'frm_Recupero_Dati
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(717, 582)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.Label_ORARIO_INSERITI)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.Label_ANA_INSERITI)
        Me.Controls.Add(Me.Label_MappaClasse)
        Me.Controls.Add(Me.Label_MAPPA_INSERITI)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.Label_ANALISI_CODICI_CONTATORE)
        Me.Controls.Add(Me.Label_INFOGENERALE)
        Me.Controls.Add(Me.Label_NUM_CODICI_DA_ANALIZZARE)
        Me.Controls.Add(Me.ProgressBarX1)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.ReflectionImage1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Recupero_Dati"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form_Recupero_Dati"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ReflectionImage1 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ProgressBarX1 As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents Label_NUM_CODICI_DA_ANALIZZARE As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label_INFOGENERALE As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label_ANALISI_CODICI_CONTATORE As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label_MAPPA_INSERITI As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label_MappaClasse As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label_ANA_INSERITI As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label_ORARIO_INSERITI As DevComponents.DotNetBar.LabelX
End Class
