<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProcessoAdozioni
    Inherits DevComponents.DotNetBar.Balloon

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmProcessoAdozioni))
        Dim KnobColorTable1 As DevComponents.Instrumentation.KnobColorTable = New DevComponents.Instrumentation.KnobColorTable()
        Dim LinearGradientColorTable1 As DevComponents.Instrumentation.Primitives.LinearGradientColorTable = New DevComponents.Instrumentation.Primitives.LinearGradientColorTable()
        Dim LinearGradientColorTable2 As DevComponents.Instrumentation.Primitives.LinearGradientColorTable = New DevComponents.Instrumentation.Primitives.LinearGradientColorTable()
        Dim LinearGradientColorTable3 As DevComponents.Instrumentation.Primitives.LinearGradientColorTable = New DevComponents.Instrumentation.Primitives.LinearGradientColorTable()
        Dim KnobColorTable2 As DevComponents.Instrumentation.KnobColorTable = New DevComponents.Instrumentation.KnobColorTable()
        Dim LinearGradientColorTable4 As DevComponents.Instrumentation.Primitives.LinearGradientColorTable = New DevComponents.Instrumentation.Primitives.LinearGradientColorTable()
        Dim LinearGradientColorTable5 As DevComponents.Instrumentation.Primitives.LinearGradientColorTable = New DevComponents.Instrumentation.Primitives.LinearGradientColorTable()
        Dim LinearGradientColorTable6 As DevComponents.Instrumentation.Primitives.LinearGradientColorTable = New DevComponents.Instrumentation.Primitives.LinearGradientColorTable()
        Me.reflectionImage1 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.lblTitolo = New DevComponents.DotNetBar.LabelX()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Timerstart = New System.Windows.Forms.Timer(Me.components)
        Me.ksTotale = New DevComponents.Instrumentation.KnobControl()
        Me.KsDownload = New DevComponents.Instrumentation.KnobControl()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'reflectionImage1
        '
        Me.reflectionImage1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.reflectionImage1.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.reflectionImage1.BackgroundStyle.BorderBottomColor = System.Drawing.Color.DodgerBlue
        Me.reflectionImage1.BackgroundStyle.BorderBottomWidth = 10
        Me.reflectionImage1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.reflectionImage1.Image = CType(resources.GetObject("reflectionImage1.Image"), System.Drawing.Image)
        Me.reflectionImage1.Location = New System.Drawing.Point(0, 3)
        Me.reflectionImage1.Name = "reflectionImage1"
        Me.reflectionImage1.Size = New System.Drawing.Size(38, 65)
        Me.reflectionImage1.TabIndex = 9
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblTitolo.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblTitolo.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.lblTitolo.BackgroundStyle.BorderBottomWidth = 10
        Me.lblTitolo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTitolo.Font = New System.Drawing.Font("Tahoma", 10.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblTitolo.Location = New System.Drawing.Point(44, 3)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(391, 65)
        Me.lblTitolo.TabIndex = 106
        Me.lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sotto titolo"
        Me.lblTitolo.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(441, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(127, 65)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 247
        Me.PictureBox1.TabStop = False
        '
        'Timerstart
        '
        Me.Timerstart.Interval = 500
        '
        'ksTotale
        '
        Me.ksTotale.AllowDecimalValueSelection = False
        Me.ksTotale.BackColor = System.Drawing.Color.Transparent
        Me.ksTotale.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ksTotale.ForeColor = System.Drawing.Color.DarkGreen
        LinearGradientColorTable1.End = System.Drawing.Color.CadetBlue
        LinearGradientColorTable1.GradientAngle = 40
        LinearGradientColorTable1.Start = System.Drawing.Color.White
        KnobColorTable1.KnobIndicatorColor = LinearGradientColorTable1
        LinearGradientColorTable2.End = System.Drawing.Color.MediumPurple
        KnobColorTable1.MaxZoneIndicatorColor = LinearGradientColorTable2
        LinearGradientColorTable3.End = System.Drawing.Color.DodgerBlue
        LinearGradientColorTable3.Start = System.Drawing.Color.YellowGreen
        KnobColorTable1.MinZoneIndicatorColor = LinearGradientColorTable3
        Me.ksTotale.KnobColor = KnobColorTable1
        Me.ksTotale.KnobStyle = DevComponents.Instrumentation.eKnobStyle.Style4
        Me.ksTotale.Location = New System.Drawing.Point(13, 75)
        Me.ksTotale.Margin = New System.Windows.Forms.Padding(4)
        Me.ksTotale.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.ksTotale.MinorTickAmount = New Decimal(New Integer() {20, 0, 0, 0})
        Me.ksTotale.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ksTotale.Name = "ksTotale"
        Me.ksTotale.ReadOnly = True
        Me.ksTotale.Size = New System.Drawing.Size(270, 258)
        Me.ksTotale.StartAngle = 100
        Me.ksTotale.SweepAngle = 340
        Me.ksTotale.TabIndex = 248
        Me.ksTotale.TabStop = False
        '
        'KsDownload
        '
        Me.KsDownload.AllowDecimalValueSelection = False
        Me.KsDownload.BackColor = System.Drawing.Color.Transparent
        Me.KsDownload.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KsDownload.ForeColor = System.Drawing.Color.DarkGreen
        LinearGradientColorTable4.End = System.Drawing.Color.CadetBlue
        LinearGradientColorTable4.GradientAngle = 40
        LinearGradientColorTable4.Start = System.Drawing.Color.White
        KnobColorTable2.KnobIndicatorColor = LinearGradientColorTable4
        LinearGradientColorTable5.End = System.Drawing.Color.MediumPurple
        KnobColorTable2.MaxZoneIndicatorColor = LinearGradientColorTable5
        LinearGradientColorTable6.End = System.Drawing.Color.DodgerBlue
        LinearGradientColorTable6.Start = System.Drawing.Color.YellowGreen
        KnobColorTable2.MinZoneIndicatorColor = LinearGradientColorTable6
        Me.KsDownload.KnobColor = KnobColorTable2
        Me.KsDownload.KnobStyle = DevComponents.Instrumentation.eKnobStyle.Style2
        Me.KsDownload.Location = New System.Drawing.Point(309, 75)
        Me.KsDownload.Margin = New System.Windows.Forms.Padding(4)
        Me.KsDownload.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.KsDownload.MinorTickAmount = New Decimal(New Integer() {20, 0, 0, 0})
        Me.KsDownload.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.KsDownload.Name = "KsDownload"
        Me.KsDownload.ReadOnly = True
        Me.KsDownload.Size = New System.Drawing.Size(259, 258)
        Me.KsDownload.StartAngle = 100
        Me.KsDownload.SweepAngle = 340
        Me.KsDownload.TabIndex = 249
        Me.KsDownload.Text = "knobControl2"
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.Location = New System.Drawing.Point(13, 303)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(227, 23)
        Me.LabelX1.TabIndex = 250
        Me.LabelX1.Text = "ELABORAZIONE DATI"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX2
        '
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Tahoma", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.Location = New System.Drawing.Point(341, 303)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(227, 23)
        Me.LabelX2.TabIndex = 251
        Me.LabelX2.Text = "DOWNLOAD DATI"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'FrmProcessoAdozioni
        '
        Me.AutoCloseTimeOut = 1000
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSize = New System.Drawing.Size(591, 346)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.KsDownload)
        Me.Controls.Add(Me.ksTotale)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblTitolo)
        Me.Controls.Add(Me.reflectionImage1)
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "FrmProcessoAdozioni"
        Me.Opacity = 0.9R
        Me.ShowCloseButton = False
        Me.Style = DevComponents.DotNetBar.eBallonStyle.Office2007Alert
        Me.TipOffset = 50
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents reflectionImage1 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents lblTitolo As DevComponents.DotNetBar.LabelX
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Timerstart As Timer
    Private WithEvents ksTotale As DevComponents.Instrumentation.KnobControl
    Private WithEvents KsDownload As DevComponents.Instrumentation.KnobControl
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
End Class
