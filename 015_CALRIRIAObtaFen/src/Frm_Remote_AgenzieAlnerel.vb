Imports DevComponents.DotNetBar
Imports CALRIRIA.GRIGLIA
Imports EvteRio.Windows.iGridLib
Imports CALRIRIA.ObtaFen.LibUtility
Imports CALRIRIA.COSTANTI
Imports CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali

''' <summary>
''' Controls come from the designer part and exist only after InitializeComponent runs in the
''' constructor.
''' </summary>
Public Class Frm_Remote_AgenzieAlnerel
    Dim cAgenzieRemote As AgenzieAlnerel
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()


        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub

    Private Sub Frm_Remote_AgenzieAlnerel_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Shown fires once, after Load, when the form first becomes visible.
    ''' </summary>
    Private Sub Frm_Remote_AgenzieAlnerel_Shown(sender As Object, e As EventArgs) Handles Me.Shown


    End Sub

End Class
