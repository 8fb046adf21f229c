' Option Compare Text makes string comparisons in this file case-insensitive. The form loads
' school sites through TBL_Scuole and shows them in an iGrid with navigation buttons. The
' constructor runs ConnettiArchivio. It fetches the rows into a DataTable, wraps it in a DataView
' and passes that to ConnettiDataGrid. ConnettiDataGrid fills DgvOggetto, writes the row count to
' StatusNumero and then applies the column layout. The toolbar handlers only move the current and
' selected row within the grid already filled.
Option Compare Text

Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.ENTITA.ENT

Imports EvteRio.Windows.iGridLib
Imports EvteRio.Windows.iGridLib.Filtering
Public Class FrmPlessi

    ''' <summary>
    ''' Set False in the Shown handler, so it is True from construction until the form is first
    ''' displayed.
    ''' </summary>
    Private _InLoading As Boolean = True
    Private _Watermarks As String = ""

    ''' <summary>
    ''' Holds the rows returned by _GetElencoPlessi; _DwAnagrafica is the view over it that the grid
    ''' is filled from.
    ''' </summary>
    Private _TAnagrafica As DataTable
    Private _DwAnagrafica As DataView

    Private cProvince As New TBL_Province
    Private cComuni As New TBL_COMUNI
    Private cPresidenze As New TBL_Scuole

    Private _idProvincia As Integer = -1
    Private _idComune As Integer = -1

    Private DtComuni As DataTable
    Private DtPresidenze As New DataTable("PRESIDENZE")
    Private DwPresidenze As DataView


    ''' <summary>
    ''' InitializeComponent must run first, because ConnettiArchivio fills DgvOggetto and
    ''' StatusNumero, which it creates.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ConnettiArchivio()
    End Sub

    Private Sub FrmSedScolastiche_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load fires after the constructor, so this clears any error text that _GetElencoPlessi
        ' left in Errori._GenericError during ConnettiArchivio.
        Errori._GenericError = ""
    End Sub

    Private Sub FrmSediScolastiche_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        _InLoading = False
    End Sub

    Private Sub ConnettiArchivio()
        Dim cPlessi As New TBL_Scuole

        Errori._GenericError = ""

        ' The result goes straight to AsDataView, so a Nothing return would throw on the next
        ' step.
        _TAnagrafica = cPlessi._GetElencoPlessi(-1, -1, " NomeScuola", Errori._GenericError)

        Me.Text = " Archivio Agenzie Alnerel"

        _DwAnagrafica = _TAnagrafica.AsDataView

        ''Connetto i dati al Dati Grid 
        ConnettiDataGrid(_DwAnagrafica)

    End Sub

    ''' <summary>
    ''' Layout has to come after FillWithData, because LayOutGridPlessi walks the columns that
    ''' filling the grid creates.
    ''' </summary>
    Private Sub ConnettiDataGrid(ByVal iDwPlessi As DataView)

        DgvOggetto.FillWithData(iDwPlessi)

        Dim nr As Integer = iDwPlessi.Count

        ' The empty test reads the view's count, but the non-empty message shows the grid's row
        ' count; a view of 12 rows gives "N° Plessi Presenti : 12".
        If nr = 0 Then

            StatusNumero.Text = "Nessun Plesso Presente"

        Else

            StatusNumero.Text = "N° Plessi Presenti : " & DgvOggetto.Rows.Count

        End If

        LayOutGridPlessi()

    End Sub

    ''' <summary>
    ''' Matches each column header against known field names. Each match gets a caption, a width of
    ''' 150, left vertical-centred text and an Order value. Several columns share Order 0 or 1, so
    ''' their relative position among themselves is left to the grid.
    ''' </summary>
    Private Sub LayOutGridPlessi()

        For i As Integer = 0 To DgvOggetto.Cols.Count - 1
            ' Upper-casing turns a header such as "NomeScuola" into "NOMESCUOLA" before matching.
            Select Case DgvOggetto.Cols(i).Text.ToString.ToUpper
                Case "NOMESCUOLA"
                    DgvOggetto.Cols(i).Text = "Nome Scuola"
                    DgvOggetto.Cols(i).Visible = True
                    DgvOggetto.Cols(i).Width = 150
                    DgvOggetto.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.LeftVCenter
                    DgvOggetto.Cols(i).Order = 0

                Case "INDIRIZZO"
                    DgvOggetto.Cols(i).Text = "Indirizzo"
                    DgvOggetto.Cols(i).Visible = True
                    DgvOggetto.Cols(i).Width = 150
                    DgvOggetto.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.LeftVCenter
                    DgvOggetto.Cols(i).Order = 1

                Case "CODSEDE"
                    DgvOggetto.Cols(i).Text = "Codice sede"
                    DgvOggetto.Cols(i).Visible = True
                    DgvOggetto.Cols(i).Width = 150
                    DgvOggetto.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.LeftVCenter
                    DgvOggetto.Cols(i).Order = 0

                Case "CODSCUOLA"
                    DgvOggetto.Cols(i).Text = "Codice Scuola"
                    DgvOggetto.Cols(i).Visible = True
                    DgvOggetto.Cols(i).Width = 150
                    DgvOggetto.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.LeftVCenter
                    DgvOggetto.Cols(i).Order = 0

                Case "TELEFONO"
                    DgvOggetto.Cols(i).Text = "Telefono"
                    DgvOggetto.Cols(i).Visible = True
                    DgvOggetto.Cols(i).Width = 150
                    DgvOggetto.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.LeftVCenter
                    DgvOggetto.Cols(i).Order = 1

                Case "FAX"
                    DgvOggetto.Cols(i).Text = "Fax"
                    DgvOggetto.Cols(i).Visible = True
                    DgvOggetto.Cols(i).Width = 150
                    DgvOggetto.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.LeftVCenter
                    DgvOggetto.Cols(i).Order = 1

                Case "EMAIL"
                    DgvOggetto.Cols(i).Text = "Email istituzionale"
                    DgvOggetto.Cols(i).Visible = True
                    DgvOggetto.Cols(i).Width = 150
                    DgvOggetto.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.LeftVCenter
                    DgvOggetto.Cols(i).Order = 1


                Case "PROVINCIA"
                    DgvOggetto.Cols(i).Text = "Provincia"
                    DgvOggetto.Cols(i).Visible = True
                    DgvOggetto.Cols(i).Width = 150
                    DgvOggetto.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.LeftVCenter
                    DgvOggetto.Cols(i).Order = 1

                Case "COMUNE"
                    DgvOggetto.Cols(i).Text = "Comune"
                    DgvOggetto.Cols(i).Visible = True
                    DgvOggetto.Cols(i).Width = 150
                    DgvOggetto.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.LeftVCenter
                    DgvOggetto.Cols(i).Order = 1

                ' Any column the query returns that is not listed above stays in the grid but is
                ' hidden.
                Case Else
                    DgvOggetto.Cols(i).Visible = False
            End Select
        Next
    End Sub

    Private Sub Tminimizza_Click(sender As Object, e As EventArgs) Handles Tminimizza.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' All rows are deselected first, so only the new current row remains selected.
    ''' </summary>
    Private Sub TPrimo_Click(sender As Object, e As EventArgs) Handles TPrimo.Click
        If DgvOggetto.Rows.Count = 0 Then Exit Sub
        DgvOggetto.PerformAction(iGActions.DeselectAllRows)
        DgvOggetto.CurRow = DgvOggetto.Rows.Item(0)
        DgvOggetto.Rows.Item(0).Selected = True
    End Sub

    Private Sub TPrec_Click(sender As Object, e As EventArgs) Handles TPrec.Click
        If DgvOggetto.Rows.Count = 0 Then Exit Sub

        DgvOggetto.PerformAction(iGActions.DeselectAllRows)

        ' With no current cell, the button jumps to the first row instead of stepping back.
        If DgvOggetto.CurCell Is Nothing Then
            DgvOggetto.CurRow = DgvOggetto.Rows.Item(0)
            DgvOggetto.Rows.Item(0).Selected = True
        Else
            Dim i As Integer = DgvOggetto.CurRow.Index
            ' On the first row, i - 1 is -1, and the exception from Rows.Item is swallowed. The
            ' only visible effect is the deselection already done.
            Try
                DgvOggetto.CurRow = DgvOggetto.Rows.Item(i - 1)
                DgvOggetto.Rows.Item(i - 1).Selected = True
            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Sub TSucc_Click(sender As Object, e As EventArgs) Handles TSucc.Click
        If DgvOggetto.Rows.Count = 0 Then Exit Sub

        DgvOggetto.PerformAction(iGActions.DeselectAllRows)

        ' With no current row, the button starts at row 0.
        If DgvOggetto.CurRow Is Nothing Then
            DgvOggetto.CurRow = DgvOggetto.Rows.Item(0)
            DgvOggetto.Rows.Item(0).Selected = True
        Else
            Dim i As Integer = DgvOggetto.CurRow.Index
            ' On the last row, i + 1 equals Rows.Count; with 5 rows and index 4, Item(5) throws.
            ' The exception is ignored and the selection stays cleared.
            Try
                DgvOggetto.CurRow = DgvOggetto.Rows.Item(i + 1)
                DgvOggetto.Rows.Item(i + 1).Selected = True
            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Sub TUltimo_Click(sender As Object, e As EventArgs) Handles TUltimo.Click
        If DgvOggetto.Rows.Count = 0 Then Exit Sub
        DgvOggetto.PerformAction(iGActions.DeselectAllRows)
        ' The last index is Count - 1; 8 rows give index 7.
        Dim i As Integer = DgvOggetto.Rows.Count - 1
        DgvOggetto.CurRow = DgvOggetto.Rows.Item(i)
        DgvOggetto.Rows.Item(i).Selected = True
    End Sub

    Private Sub TEsci_Click(sender As Object, e As EventArgs) Handles TEsci.Click
        Me.Close()
    End Sub

End Class
