' Shows the book archive in a grid inside a window driven by a shared toolbar. Load tells the
' toolbar which table it serves, and Shown fills the grid and then clears the loading flag. The
' toolbar's close and minimize commands are the only ones handled.
Imports DevComponents.DotNetBar
Imports CALRIRIA.COSTANTI.Interfacce
Imports CALRIRIA.COSTANTI.Interfacce.XtraGrid
Public Class FrmLibri

    Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        _TipoInterfaccia = TipoMaschera.Gestione.ArchivioLibri

    End Sub

    Private _TipoInterfaccia As TipoMaschera.Gestione
    ''' <summary>
    ''' True until the grid has been filled in Shown.
    ''' </summary>
    Private _InLoading As Boolean = True
    Private _Watermarks As String = ""

    Private Sub FrmLibri_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Me.uToolBar.SetInterfaccia = COSTANTI.Interfacce.TipoTabelle.Gestione.ArchivioLibri


    End Sub

    Private Sub FrmLibri_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        'Carico La Maschera
        CaricaDatiGriglia()
        ' Lets pending paint messages run so the filled grid is drawn before loading is marked
        ' finished.
        System.Windows.Forms.Application.DoEvents()
        _InLoading = False

    End Sub

    Private Sub uToolBar_RequestCommand(sender As Object, sCommand As COSTANTI.Interfacce.ToolBar.Eventi, e As System.EventArgs) Handles uToolBar.RequestCommand

        Select Case sCommand

            Case COSTANTI.Interfacce.ToolBar.Eventi.Close
                Me.Close()
                ' Dispose follows Close so the form and its controls are released at once rather
                ' than waiting for collection.
                Me.Dispose()

            Case COSTANTI.Interfacce.ToolBar.Eventi.Minimize
                Me.WindowState = FormWindowState.Minimized

        End Select

    End Sub

    ''' <summary>
    ''' Passes the archive type set in the constructor, an empty string, three False flags and this
    ''' form as the grid's owner.
    ''' </summary>
    Private Sub CaricaDatiGriglia()
        'Visualizzo i Dati
        Me.uGrigliaLibri.SetInterfaccia(_TipoInterfaccia, "", False, False, False, Me)

    End Sub


End Class
