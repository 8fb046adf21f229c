' Manages article categories through a grid and a toolbar that are both bound to the categories
' table. The toolbar is set up in Load and the grid is filled in Shown. The grid is reloaded after
' each add or edit. Add and edit each open the category dialog modally and reload only when the
' dialog's _Esito reports success. Edit requires a selected row and passes that row's Codice cell
' to the dialog.
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.COSTANTI

Public Class FRM_MAG_CATEGORIE_ARTICOLI
    Dim _InLoading As Boolean = True

    Public Sub New()

        ' La chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione successive alla chiamata a InitializeComponent().


    End Sub


    Private Sub FRM_MAG_CATEGORIE_ARTICOLI_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        utoolBar.SetInterfaccia = [Interfacce].TipoTabelle.Gestione.ARCHIVIO_CATEGORIE

    End Sub
    Private Sub FRM_MAG_CATEGORIE_ARTICOLI_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown


        CaricaDatiGriglia()

    End Sub
    Private Sub utoolBar_RequestCommand(sender As Object, sCommand As Interfacce.ToolBar.Eventi, e As EventArgs) Handles utoolBar.RequestCommand
        Select Case sCommand

            Case Interfacce.ToolBar.Eventi.aggiungi, Interfacce.ToolBar.Eventi.ADD
                ' The dialog reports success through _Esito; the grid is reloaded only then. The
                ' toolbar's add button raises ADD.
                If InserisciRiga() Then
                    CaricaDatiGriglia()
                End If

            Case Interfacce.ToolBar.Eventi.modifica
                If ModificaRiga() Then
                    CaricaDatiGriglia()
                End If


            ' Exit closes and disposes the form, while the close command only minimizes it.
            Case Interfacce.ToolBar.Eventi.esci
                Me.Close()
                Me.Dispose()
            Case Interfacce.ToolBar.Eventi.chiudi
                Me.WindowState = FormWindowState.Minimized


        End Select

    End Sub

    Private Sub CaricaDatiGriglia()
        ' Rebinding the grid to the categories table is what reloads it from the data source.
        ugriglia.SetInterfaccia(-1) = [Interfacce].TipoTabelle.Gestione.ARCHIVIO_CATEGORIE
        Threading.Thread.Sleep(150)

    End Sub

    Private Function InserisciRiga() As Boolean
        ' An empty code with insert mode opens the dialog on a blank category.
        Using ArchCats As New FRM_MAG_CATEGORIA_ART("", Form.StatoDelForm.Modalita.TipoOperazione.Inserimento)
            ArchCats.ShowDialog(Me)
            '
            Return ArchCats._Esito
        End Using
    End Function
    Private Function ModificaRiga() As Boolean

        ' With no row selected, the method warns and returns False without opening the dialog, so
        ' the caller skips the reload.
        If ugriglia.GetRigaSelezionata Is Nothing Then
            MessageBox.Show("Selezionare la riga da modificare", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        Dim CodiceCat = ugriglia.GetRigaSelezionata.Cells("Codice").Value
        '
        Using ArchCats As New FRM_MAG_CATEGORIA_ART(CStr(CodiceCat), Form.StatoDelForm.Modalita.TipoOperazione.Modifica)
            ArchCats.ShowDialog(Me)
            '
            Return ArchCats._Esito
        End Using
    End Function


End Class
