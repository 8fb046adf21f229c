' A modal picker that lets the user choose one grid row and returns its code and up to two
' descriptions through public fields. The constructors set the caption by interface type, and the
' second one also keeps a supplied DataTable. When the form is shown, the grid is set up either
' for that interface type or, if a table was given, as a generic search bound to the table. The
' select button and a grid double-click both pass the selected row indices to SelezionaRiga, which
' fills the fields, sets _Esito and closes the form.
Imports CALRIRIA.COSTANTI.Interfacce
Imports CALRIRIA.COSTANTI.Interfacce.XtraGrid
Imports CALRIRIA.COSTANTI

Public Class Frm_Shared_Seleziona_2Campi
    Private _DtGenerica As DataTable
    Private _DwGEnerica As DataView
    Private _TipoInterfaccia As CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione
    Private _TipoSoggetto As String = "" '' Personale/punto/corso
    ''' <summary>
    ''' Starts as "X" rather than empty, so if SelezionaRiga reads no column, the non-empty check
    ''' still passes and "X" is returned.
    ''' </summary>
    Public _Codice As String = "X"
    Public _Descrizione1 As String = ""
    Public _Descrizione2 As String = ""

    ''' <summary>
    ''' Set to True by SelezionaRiga and back to False by the exit button.
    ''' </summary>
    Public _Esito As Boolean = False
    ''' <summary>
    ''' Without a table, _DtGenerica stays Nothing, so the Shown handler uses the grid layout tied
    ''' to the interface type. Only ClassiGiusto and Istituto get a caption here; other types keep
    ''' the designer text.
    ''' </summary>
    Public Sub New(ByVal iTipoInterfaccia As CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        _TipoInterfaccia = iTipoInterfaccia
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

        '''---ERRORI
        Errori._GenericError = ""
        Select Case _TipoInterfaccia
            Case CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.ClassiGiusto
                LblInfo.Text = " Ricerca Gruppo Insegnamento"
                Me.Text = "Ricerca Gruppo Insegnamento"

            Case CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.Istituto
                LblInfo.Text = " Ricerca Istituto"
                Me.Text = "Ricerca Istituto "

        End Select

    End Sub
    ''' <summary>
    ''' Same caption logic as the first constructor, plus a caller-supplied table that later drives
    ''' the generic grid.
    ''' </summary>
    Public Sub New(ByVal iTipoInterfaccia As CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione, _
                   ByVal iTipoTabella As String, _
                   ByVal iDtTabella As DataTable)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        _TipoInterfaccia = iTipoInterfaccia
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

        '''---ERRORI
        Errori._GenericError = ""
        Select Case _TipoInterfaccia
            Case CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.ClassiGiusto
                LblInfo.Text = " Ricerca Gruppo Insegnamento"
                Me.Text = "Ricerca Gruppo Insegnamento"

            Case CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.Istituto
                LblInfo.Text = " Ricerca Istituto"
                Me.Text = "Ricerca Istituto "


        End Select

        _DtGenerica = iDtTabella
        _DwGEnerica = _DtGenerica.AsDataView()
        ' An empty filter leaves every row of the table visible.
        _DwGEnerica.RowFilter = ""

    End Sub


    Private Sub FrmRicercaGenerico_Shown(ByVal sender As Object, _
                                           ByVal e As System.EventArgs) _
                                            Handles Me.Shown
        ' The choice depends only on whether a table was supplied: with one, the grid uses the
        ' generic search layout and is connected to that table.
        If _DtGenerica Is Nothing Then
            UGriglia.SetInterfaccia(_TipoInterfaccia, "", False, False, False, Me)
        Else
            UGriglia.SetInterfaccia(CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.Ricerca_Generico, "", False, False, False, Me)
            UGriglia.ConnettiGriglieConFiltri(_DtGenerica)
        End If

    End Sub

    ''' <summary>
    ''' Only the first selected index is used. ClassiGiusto reads the COD/DESCRI columns and
    ''' Istituto reads CodSede/NomeSede; for other types with a supplied table the first columns of
    ''' that table are read, otherwise nothing is read and _Codice keeps its previous value.
    ''' </summary>
    Private Sub SelezionaRiga(ByVal indiceRiga() As Integer)
        _Esito = True
        Select Case _TipoInterfaccia
            Case CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.ClassiGiusto
                _Codice = UGriglia.GetCellValue(indiceRiga(0), "COD").ToString
                _Descrizione1 = UGriglia.GetCellValue(indiceRiga(0), "DESCRI").ToString

            Case CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.Istituto
                _Codice = UGriglia.GetCellValue(indiceRiga(0), "CodSede").ToString
                _Descrizione1 = UGriglia.GetCellValue(indiceRiga(0), "NomeSede").ToString

            Case Else
                If _DtGenerica IsNot Nothing AndAlso _DtGenerica.Columns.Count > 0 Then
                    _Codice = UGriglia.GetCellValue(indiceRiga(0), _DtGenerica.Columns(0).ColumnName).ToString
                    If _DtGenerica.Columns.Count > 1 Then _Descrizione1 = UGriglia.GetCellValue(indiceRiga(0), _DtGenerica.Columns(1).ColumnName).ToString
                    If _DtGenerica.Columns.Count > 2 Then _Descrizione2 = UGriglia.GetCellValue(indiceRiga(0), _DtGenerica.Columns(2).ColumnName).ToString
                End If

        End Select
        ' Example: an Istituto row whose CodSede is "  " trims to length 0, so the message is
        ' shown and the form stays open for another choice.
        If _Codice.Trim.Length = 0 Then
            Call CalririaMessageBox.ShowInformazione("Attenzione", "Non risulta nessuna riga selezionata")
            Exit Sub
        Else


            ' The public fields are plain fields, so their values can still be read after Close
            ' and Dispose.
            Me.Close()
            Me.Dispose()
        End If


    End Sub

    ''' <summary>
    ''' Leaves the code and descriptions as they were and reports no selection through _Esito.
    ''' </summary>
    Private Sub CmdEsci_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEsci.Click
        Me._Esito = False
        Me.Close()
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Wired to CmdSalva. An empty selection shows a prompt instead of calling SelezionaRiga.
    ''' </summary>
    Private Sub CmdSeleziona_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalva.Click
        Dim indrow As Integer()
        indrow = UGriglia.GetSelectedRows
        If indrow Is Nothing OrElse indrow.Length = 0 Then
            Call CalririaMessageBox.ShowInformazione("Attenzione", "Selezionare una Riga")
            Exit Sub
        Else

            Call SelezionaRiga(indrow)

        End If


    End Sub
    Private Sub UGriglia_RequestCommand(sender As Object, sCommand As CALRIRIA.COSTANTI.Interfacce.XtraGrid.Eventi, e As System.EventArgs) Handles UGriglia.RequestCommand

        ' Only a double-click is acted on here. Unlike the button, an empty selection just returns
        ' without a message.
        Select Case sCommand

            Case CALRIRIA.COSTANTI.Interfacce.XtraGrid.Eventi.XtraGridDoppioClick
                Dim indrow As Integer()
                indrow = UGriglia.GetSelectedRows
                If indrow Is Nothing OrElse indrow.Length = 0 Then
                    Exit Sub
                Else

                    Call SelezionaRiga(indrow)
                End If
            Case Else

        End Select
    End Sub

End Class
