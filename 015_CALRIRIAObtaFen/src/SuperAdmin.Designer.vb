<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SuperAdmin
    Inherits DevExpress.XtraEditors.XtraForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SuperAdmin))
        Me.Text_Password1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cmdLogIN = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdEsci = New DevExpress.XtraEditors.SimpleButton()
        Me.Text_Passwor2 = New DevExpress.XtraEditors.TextEdit()
        CType(Me.Text_Password1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Passwor2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Text_Password1
        '
        Me.Text_Password1.Location = New System.Drawing.Point(12, 36)
        Me.Text_Password1.Name = "Text_Password1"
        Me.Text_Password1.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text_Password1.Properties.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text_Password1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Password1.Properties.Appearance.Options.UseBackColor = True
        Me.Text_Password1.Properties.Appearance.Options.UseFont = True
        Me.Text_Password1.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text_Password1.Properties.AppearanceDisabled.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text_Password1.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.Text_Password1.Properties.ReadOnly = True
        Me.Text_Password1.Size = New System.Drawing.Size(455, 28)
        Me.Text_Password1.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(12, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(455, 18)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Inserire la Password Super ADMIN per accedere alla funzione richiesta"
        '
        'cmdLogIN
        '
        Me.cmdLogIN.Appearance.BackColor = System.Drawing.Color.DodgerBlue
        Me.cmdLogIN.Appearance.BorderColor = System.Drawing.Color.White
        Me.cmdLogIN.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLogIN.Appearance.FontStyleDelta = System.Drawing.FontStyle.Italic
        Me.cmdLogIN.Appearance.Options.UseBackColor = True
        Me.cmdLogIN.Appearance.Options.UseBorderColor = True
        Me.cmdLogIN.Appearance.Options.UseFont = True
        Me.cmdLogIN.Appearance.Options.UseImage = True
        Me.cmdLogIN.ImageOptions.SvgImage = CType(resources.GetObject("cmdLogIN.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdLogIN.Location = New System.Drawing.Point(473, 34)
        Me.cmdLogIN.Name = "cmdLogIN"
        Me.cmdLogIN.Size = New System.Drawing.Size(110, 64)
        Me.cmdLogIN.TabIndex = 4
        Me.cmdLogIN.TabStop = False
        Me.cmdLogIN.Text = "OK"
        '
        'cmdEsci
        '
        Me.cmdEsci.Appearance.BackColor = System.Drawing.Color.Crimson
        Me.cmdEsci.Appearance.BorderColor = System.Drawing.Color.White
        Me.cmdEsci.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsci.Appearance.FontStyleDelta = System.Drawing.FontStyle.Italic
        Me.cmdEsci.Appearance.Options.UseBackColor = True
        Me.cmdEsci.Appearance.Options.UseBorderColor = True
        Me.cmdEsci.Appearance.Options.UseFont = True
        Me.cmdEsci.Appearance.Options.UseImage = True
        Me.cmdEsci.ImageOptions.SvgImage = CType(resources.GetObject("cmdEsci.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdEsci.Location = New System.Drawing.Point(589, 34)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(110, 64)
        Me.cmdEsci.TabIndex = 5
        Me.cmdEsci.TabStop = False
        Me.cmdEsci.Text = "ESCI"
        '
        'Text_Passwor2
        '
        Me.Text_Passwor2.EnterMoveNextControl = True
        Me.Text_Passwor2.Location = New System.Drawing.Point(12, 70)
        Me.Text_Passwor2.Name = "Text_Passwor2"
        Me.Text_Passwor2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Passwor2.Properties.Appearance.Options.UseFont = True
        Me.Text_Passwor2.Size = New System.Drawing.Size(455, 28)
        Me.Text_Passwor2.TabIndex = 6
        '
        'SuperAdmin
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(707, 107)
        Me.ControlBox = False
        Me.Controls.Add(Me.Text_Passwor2)
        Me.Controls.Add(Me.cmdEsci)
        Me.Controls.Add(Me.cmdLogIN)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.Text_Password1)
        Me.FormBorderEffect = DevExpress.XtraEditors.FormBorderEffect.Shadow
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.IconOptions.SvgImage = CType(resources.GetObject("SuperAdmin.IconOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.Name = "SuperAdmin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SUPER ADMIN"
        CType(Me.Text_Password1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Passwor2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Text_Password1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Private WithEvents cmdLogIN As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cmdEsci As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Text_Passwor2 As DevExpress.XtraEditors.TextEdit
End Class
