<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmStatisticaxAgenti
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents grpTipo As System.Windows.Forms.GroupBox
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents rdTipoStampa2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdTipoStampa1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdTipoAdozione4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdTipoAdozione2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdTipoAdozione3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdTipoAdozione1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpExport As System.Windows.Forms.GroupBox
    Friend WithEvents chkCampi As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnEseguiEsport As System.Windows.Forms.Button
    Friend WithEvents btnChiudiExport As System.Windows.Forms.Button
    Friend WithEvents cmbAgenti As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddCeck As System.Windows.Forms.Button
    Friend WithEvents btnRemoveCeck As System.Windows.Forms.Button
    Friend WithEvents chkSaltoPagina As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTotDiscipline As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAddDisciplina As System.Windows.Forms.Button
    Dim strutturaExport As New ArrayList
    Dim Contatore As Integer
    Friend WithEvents pnlDisciplina As System.Windows.Forms.Panel
    Friend WithEvents rdTipoDisciplina3 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents rdTipoDisciplina2 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents rdTipoDisciplina1 As DevExpress.XtraEditors.RadioGroup
    Dim ContatoreDisciplina As Integer = 3
    Dim ContatoreProvincia As Integer = 3
    Dim ContatoreISBN As Integer = 3
    Dim ContatoreEditori As Integer = 3
    Dim ContatoreTipoScuola As Integer = 3
    Friend WithEvents cmbDisciplina3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDisciplina2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDisciplina1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTotProvincie As System.Windows.Forms.Label
    Friend WithEvents btnAddProvincia As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlProvincia As System.Windows.Forms.Panel
    Friend WithEvents rdTipoProvincia3 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents rdTipoProvincia2 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents cmbProvincia3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbProvincia2 As System.Windows.Forms.ComboBox
    Friend WithEvents rdTipoProvincia1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents cmbProvincia1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTotEditori As System.Windows.Forms.Label
    Friend WithEvents btnEditori As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlEditori As System.Windows.Forms.Panel
    Friend WithEvents rdEditori3 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents rdEditori2 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents cmbEditore3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbEditore2 As System.Windows.Forms.ComboBox
    Friend WithEvents rdEditori1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents cmbEditore1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTotISBN As System.Windows.Forms.Label
    Friend WithEvents btnISBN As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pnlISBN As System.Windows.Forms.Panel
    Friend WithEvents rdISBN3 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents rdISBN2 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents txtISBN3 As System.Windows.Forms.TextBox
    Friend WithEvents txtISBN2 As System.Windows.Forms.TextBox
    Friend WithEvents txtISBN1 As System.Windows.Forms.TextBox
    Friend WithEvents rdISBN1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents lblTotScuole As System.Windows.Forms.Label
    Friend WithEvents btnAddScuole As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnlTipoScuola As System.Windows.Forms.Panel
    Friend WithEvents lblClasse3 As System.Windows.Forms.Label
    Friend WithEvents lblClasse2 As System.Windows.Forms.Label
    Friend WithEvents lblClasse1 As System.Windows.Forms.Label
    Friend WithEvents rdTipoScuola3 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents rdTipoScuola2 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents rdTipoScuola1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents txtClasse3 As System.Windows.Forms.TextBox
    Friend WithEvents txtClasse2 As System.Windows.Forms.TextBox
    Friend WithEvents txtClasse1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbTipoScuola3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoScuola2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoScuola1 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chkPossesso As System.Windows.Forms.CheckBox
    Friend WithEvents numPercentuale As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Dim FiltroDisciplinaE As String
    Dim FiltroProvinciaE As String
    Dim FiltroISBNE As String
    Dim FiltroTipoScuolaE As String
    Dim FiltroEditoriE As String
    Dim FiltroDisciplinaA As String
    Dim FiltroProvinciaA As String
    Dim FiltroISBNA As String
    Dim FiltroTipoScuolaA As String
    Dim FiltroEditoriA As String
    Friend WithEvents grpAltriDati As System.Windows.Forms.GroupBox
    Friend WithEvents rdTipoAgente As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents rdTrattenuta As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents rdDefiscalizzazione As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents numProvvigioneEE As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents numProvvigioneSU As System.Windows.Forms.NumericUpDown
    Friend WithEvents numProvvigioneMM As System.Windows.Forms.NumericUpDown
    Dim tmpAdozioni As String
    Dim Frontespizio As String
End Class
