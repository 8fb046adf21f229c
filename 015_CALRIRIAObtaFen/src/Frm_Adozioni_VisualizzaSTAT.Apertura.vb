' Prepares the statistics form when it appears. While a wait form is displayed, it resets the
' extra filter, adds the columns of the statistics table, binds the school offices with -1, -1 and
' an empty string, and formats the totals grid. Separate helpers fill three search lookup editors.
' The school-name lookup shows the code, name and town of each office, taken from iDtPresidenze,
' and hands back the office code as its value.
Imports CALRIRIA.COSTANTIEntità
Imports CALRIRIA.StruttureDATI
Imports CALRIRIA.UTILITY
Imports DevExpress.XtraGrid
Imports DevComponents.DotNetBar.Controls
Imports CALRIRIA.GALTADEX.Global
Imports CALRIRIA.COMMON
Imports DevExpress.XtraGrid.Views.Grid
Imports EvteRio.Windows.iGridLib
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraCharts

Partial Public Class Frm_Adozioni_VisualizzaSTAT
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' WithEvents lets the form's Handles clauses attach to the events of these controls.
    ''' </summary>
    Private WithEvents Panel_TOP As DevComponents.DotNetBar.PanelEx
    Private WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
    Private WithEvents Label_RicercaIstituto As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Private WithEvents Label_RicercaComune As DevComponents.DotNetBar.LabelX
    Private WithEvents cmdStampaclasse As DevComponents.DotNetBar.ButtonX
    Private WithEvents Panel_TipoAdozione As DevComponents.DotNetBar.PanelEx
    Private WithEvents CK_TA_INIZIOCICLO_SOLO_NAD As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CK_TA_NUOVAADOZIONE As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CK_TA_NONINPOSSESSO As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CK_TA_INIZIOCICLO As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CK_TA_TUTTI As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Private WithEvents DgvOggettoElencoScuoleStatistico As EvteRio.Windows.iGridLib.iGrid
    Private WithEvents IGridMappaScuola As EvteRio.Windows.iGridLib.iGrid
    Private WithEvents IGridTotali As EvteRio.Windows.iGridLib.iGrid
    Private WithEvents igC_Checked As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Private WithEvents IGC_Prov As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Private WithEvents igC_Checked_enable As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Private WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Private WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Private WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Private WithEvents CK_SU As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CK_EE As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CK_MM As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents LabelX4 As DevComponents.DotNetBar.LabelX

#Region "evento Shown della Windows"
    Private Sub Frm_Adozioni_VisualizzaSTAT_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Any wait form that is still open is closed first, so only the one shown next is on
        ' screen during loading.
        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If
        WaitManager.ShowWaitForm()

        ' The extra filter is emptied before binding, so the first load is not narrowed by a
        ' leftover value.
        _filtroAggiuntivo = ""
        CreateDTStatistiche()

        BindPresidenze(-1, -1, "")
        SettaDisegnoGrigliaTotali()

        ' The wait form is closed only if it is still visible, so close is never called on a wait
        ' form that is already hidden.
        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Adds six typed columns: TotAdozioni and TotAdozGenerale as Int32, ValAdoz and ValGenerale as
    ''' Double, and CodEd and ANNO as Int32. Adding a column name already in the table throws, so
    ''' this must run only once per table; here it runs from the Shown handler.
    ''' </summary>
    Private Sub CreateDTStatistiche()
        DtStatistiche.Columns.Add("TotAdozioni", Type.GetType("System.Int32"))
        DtStatistiche.Columns.Add("TotAdozGenerale", Type.GetType("System.Int32"))
        DtStatistiche.Columns.Add("ValAdoz", Type.GetType("System.Double"))
        DtStatistiche.Columns.Add("ValGenerale", Type.GetType("System.Double"))
        DtStatistiche.Columns.Add("CodEd", Type.GetType("System.Int32"))
        DtStatistiche.Columns.Add("ANNO", Type.GetType("System.Int32"))
    End Sub

    ''' <summary>
    ''' Fills the three lookups, then clears their displayed text so each one starts with no choice
    ''' shown.
    ''' </summary>
    Private Sub PopolaSearchLookUp()
        PopolaSleDenominazione()
        PopolaSleComune()
        PopolaSleSubAgente()
        Me.SLE_DenominazioneScuola.Text = ""
        Me.SLE_Comune.Text = ""
        Me.SLE_SubAgente.Text = ""
    End Sub

    ''' <summary>
    ''' Sets up the school-name lookup so that EditValue holds CodSede while the box displays
    ''' NomeSede.
    ''' </summary>
    Private Sub PopolaSleDenominazione()

        '--- Pulisco le Colonne
        Me.SLE_DenominazioneScuola.Properties.PopupView.Columns.Clear()

        '--- Campo Chiave della tabella
        Me.SLE_DenominazioneScuola.Properties.ValueMember = "CodSede"
        '--- Campo da visualizzare
        Me.SLE_DenominazioneScuola.Properties.DisplayMember = "NomeSede"

        '-----> Se vero la tabella visualizza tutte le colonne
        Me.SLE_DenominazioneScuola.Properties.PopupView.OptionsBehavior.AutoPopulateColumns = False
        ' With auto-population off, only the three columns added below appear in the popup, even
        ' if iDtPresidenze has more.
        Me.SLE_DenominazioneScuola.Properties.DataSource = iDtPresidenze

        ' Creo la colonna
        Dim MyCol As DevExpress.XtraGrid.Columns.GridColumn

        MyCol = Me.SLE_DenominazioneScuola.Properties.PopupView.Columns.AddField("CodSede")
        MyCol.Caption = "Codice Sede"
        MyCol.VisibleIndex = 0
        ' Each column is sized to its content right after it is added, and VisibleIndex values 0,
        ' 1 and 2 fix the order as code, name, town.
        Me.SLE_DenominazioneScuola.Properties.PopupView.CalcColumnBestWidth(MyCol)

        MyCol = Me.SLE_DenominazioneScuola.Properties.PopupView.Columns.AddField("NomeSede")
        MyCol.Caption = "Denominazione Sede"
        MyCol.VisibleIndex = 1
        Me.SLE_DenominazioneScuola.Properties.PopupView.CalcColumnBestWidth(MyCol)

        MyCol = Me.SLE_DenominazioneScuola.Properties.PopupView.Columns.AddField("Comune")
        MyCol.Caption = "Comune"
        MyCol.VisibleIndex = 2
        Me.SLE_DenominazioneScuola.Properties.PopupView.CalcColumnBestWidth(MyCol)

    End Sub

End Class
