' Hosts an archive grid whose content depends on the management mode given to the constructor.
' Load clears the shared generic error text and titles the window from that mode. The grid is
' configured only on Shown, after the window first appears. Two toolbar items minimise or close
' the form.
Imports CALRIRIA.COSTANTI

Public Class FrmArchivioBase
    Private _InLoading As Boolean = True
    Private _TipoInterfaccia As Interfacce.XtraGrid.TipoMaschera.Gestione
    Private _Watermarks As String = ""


    Public Sub New(ByVal iTipoInterfaccia As Interfacce.XtraGrid.TipoMaschera.Gestione)
        ' La chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()

        _TipoInterfaccia = iTipoInterfaccia
    End Sub

    Private Sub FrmArchivioBase_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub FrmArchivioBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Errori._GenericError = ""

        ' Agenzie and SediAgenzie share the same title, and any other mode keeps the title the
        ' form already has.
        Select Case _TipoInterfaccia
            Case Interfacce.XtraGrid.TipoMaschera.Gestione.Agenzie
                Me.Text = " Archivio Agenzie Alnerel"
            Case Interfacce.XtraGrid.TipoMaschera.Gestione.SediAgenzie
                Me.Text = " Archivio Agenzie Alnerel"
            Case Interfacce.XtraGrid.TipoMaschera.Gestione.Editori
                Me.Text = " Archivio Editori"
        End Select
    End Sub

    Private Sub FrmArchivioBase_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ConnettiArchivio()
    End Sub

    Private Sub ConnettiArchivio()
        UGriglia.SetInterfaccia(_TipoInterfaccia, "", False, False, False, Me)
    End Sub


    Private Sub Tminimizza_Click(sender As Object, e As EventArgs) Handles Tminimizza.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub TEsci_Click(sender As Object, e As EventArgs) Handles TEsci.Click
        Me.Close()
    End Sub
End Class
