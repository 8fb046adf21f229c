' Shows a read-only grid of class and section rows in a form titled by the caller, using a
' DataView passed to the constructor. Load hides the toolbar's save button. Shown sets the title,
' binds the grid and then lays out its columns. Only the Classe and Sezione columns stay visible.
' The toolbar's close command closes and disposes the form.
Option Compare Text

Public Class frm_Adozioni_ClassiCanc
    Dim _Titolo As String
    Private _DwMappaSostituzione As DataView

    Private _CellWordWrap As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    ''' <summary>
    ''' Creates one memo editor on first use and hands the same instance to both visible columns so
    ''' their text can wrap; it is returned under its base text-edit type.
    ''' </summary>
    Private ReadOnly Property GetCellinputWordWrap() As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Get
            If _CellWordWrap Is Nothing Then
                _CellWordWrap = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
            End If
            Return _CellWordWrap
        End Get
    End Property
    Private Shared _CelLComboCodMinisteriale As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Private Shared _CelLComboCodMinisterialeSL As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit

    ''' <summary>
    ''' Only stores the title and view; nothing is bound until the form is shown.
    ''' </summary>
    Public Sub New(iTitolo As String, iDwMappaSostituzione As DataView)
        InitializeComponent()
        _Titolo = iTitolo
        _DwMappaSostituzione = iDwMappaSostituzione
    End Sub
    Private Sub frm_Adozioni_ClassiCanc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        uToolbar.cmdSALVA.Visible = False
    End Sub
    ''' <summary>
    ''' The grid is bound here rather than in Load, so it is filled after the save button has
    ''' already been hidden.
    ''' </summary>
    Private Sub frm_Adozioni_ClassiCanc_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        label_TITOLO.Text = _Titolo
        ConnettiGriglia()
    End Sub
    Private Sub ConnettiGriglia()
        Try
            grGrid_MappaClassiCanci.DataSource = _DwMappaSostituzione
        Catch ex As Exception

        End Try
        grGrid_MappaClassiCanci.EmbeddedNavigator.Visible = True
        gView_MappaClassiCanci.OptionsSelection.MultiSelect = False
        gView_MappaClassiCanci.OptionsView.ShowFooter = True
        ' A Count summary with an empty field name counts the rows in each group when the view is
        ' grouped.
        gView_MappaClassiCanci.GroupSummary.Add(DevExpress.Data.SummaryItemType.Count, String.Empty)
        grGrid_MappaClassiCanci.Refresh()
        InizializzaToolTipController()
        ' Layout has to follow binding, because the loop walks the columns created from the bound
        ' view's fields.
        InitLayOutMappaScuolaCanc()
    End Sub
    Private Sub InizializzaToolTipController()
        ToolTipController_Adozioni.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
    End Sub
    Private Sub InitLayOutMappaScuolaCanc()
        gView_MappaClassiCanci.OptionsDetail.EnableMasterViewMode = True
        gView_MappaClassiCanci.OptionsBehavior.Editable = False
        ' Field names are trimmed and upper-cased before matching, so spacing or casing
        ' differences still match CLASSE and SEZIONE; every other column is hidden.
        For j As Integer = 0 To gView_MappaClassiCanci.Columns.Count - 1
            Select Case gView_MappaClassiCanci.Columns(j).FieldName.ToString.Trim.ToUpper
                Case "CLASSE"
                    gView_MappaClassiCanci.Columns(j).VisibleIndex = 0
                    gView_MappaClassiCanci.Columns(j).Caption = "Classe"
                    gView_MappaClassiCanci.Columns(j).AppearanceCell.FontSizeDelta = 1
                    gView_MappaClassiCanci.Columns(j).AppearanceCell.FontStyleDelta = System.Drawing.FontStyle.Bold
                    gView_MappaClassiCanci.Columns(j).AppearanceCell.ForeColor = Drawing.Color.Blue
                    gView_MappaClassiCanci.Columns(j).Width = 50
                    gView_MappaClassiCanci.Columns(j).ColumnEdit = GetCellinputWordWrap
                    gView_MappaClassiCanci.Columns(j).OptionsColumn.AllowEdit = False
                    gView_MappaClassiCanci.Columns(j).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    gView_MappaClassiCanci.Columns(j).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                Case "SEZIONE"
                    gView_MappaClassiCanci.Columns(j).VisibleIndex = 2
                    gView_MappaClassiCanci.Columns(j).Caption = "Sez"
                    gView_MappaClassiCanci.Columns(j).AppearanceCell.FontSizeDelta = 1
                    gView_MappaClassiCanci.Columns(j).AppearanceCell.FontStyleDelta = System.Drawing.FontStyle.Bold
                    gView_MappaClassiCanci.Columns(j).AppearanceCell.ForeColor = Drawing.Color.Blue
                    gView_MappaClassiCanci.Columns(j).Width = 80
                    gView_MappaClassiCanci.Columns(j).ColumnEdit = GetCellinputWordWrap
                    gView_MappaClassiCanci.Columns(j).OptionsColumn.AllowEdit = False
                    gView_MappaClassiCanci.Columns(j).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    gView_MappaClassiCanci.Columns(j).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                Case Else
                    gView_MappaClassiCanci.Columns(j).Visible = False
            End Select
        Next

        ' These lookups by exact name require the bound view to expose fields called Classe and
        ' Sezione.
        gView_MappaClassiCanci.Columns("Classe").VisibleIndex = 0
        gView_MappaClassiCanci.Columns("Sezione").VisibleIndex = 1

        ' A 30-pixel row gives the wrapping memo cells room for more than one line.
        gView_MappaClassiCanci.RowHeight = 30

    End Sub
    ''' <summary>
    ''' Only the close command is handled; any other toolbar command does nothing here.
    ''' </summary>
    Private Sub uToolbar_RequestCommand(sender As Object, sCommand As COSTANTI.Interfacce.ToolBar.Eventi, e As EventArgs) Handles uToolbar.RequestCommand
        Select Case sCommand
            Case COSTANTI.Interfacce.ToolBar.Eventi.CHIUDI
                Me.Close()
                Me.Dispose()

        End Select
    End Sub

End Class
