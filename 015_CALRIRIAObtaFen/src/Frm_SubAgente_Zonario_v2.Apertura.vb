' Manages a sub-agent window whose shown code sets up its defaults when it opens and can ask for a
' remote agent sync when it closes. On Shown it fills the sub-agent selector and connects with no
' sub-agent chosen. It then checks the three school-type boxes in green, builds a school-type
' subquery for EE, MM and SU, and puts focus on the selector. On FormClosing, for social year 2023
' or later and agency 825 or 829, it reveals the sync button and, when _NeedToSincronizzazione is
' True, warns the user and sends the sync request. _InLoading, _IdSubAgenteSelezionato and
' _NeedToSincronizzazione are the state these handlers share.
Imports CALRIRIA.CARICAMENTODATI.CLASSI.REMOTO
Imports CALRIRIA.COSTANTI
Imports CALRIRIA.DATABASE.Mapping
Imports CALRIRIA.GRIGLIA

Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.UTILITY

Partial Public Class Frm_SubAgente_Zonario_v2
    Inherits DevComponents.DotNetBar.OfficeForm

    Private WithEvents Panel_TOP As DevComponents.DotNetBar.PanelEx
    Private WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
    Private WithEvents Panel_selezineSUBAGENTE As DevComponents.DotNetBar.PanelEx
    Private WithEvents Label_Titolo As DevComponents.DotNetBar.LabelX
    Private WithEvents CK_EE_DAASSEGNARE As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CK_MM_DAASSEGNARE As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CK_SUP_DAASSEGNARE As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CmStampElenco_Agente As DevComponents.DotNetBar.ButtonX
    Private WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Private WithEvents tot_Classi3EE As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents tot_alunni3EE As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents tot_Classi1EE As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents tot_alunni1EE As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents tot_Classi1mm As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents tot_alunni1mm As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Private WithEvents tot_Classi1SU As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents tot_alunni1su As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents tot_alunni3su As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents tot_Classi3su As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents CmStampElenco_Tutti As DevComponents.DotNetBar.ButtonX
    Private WithEvents CK_EE_ZONARIO As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CK_MM_ZONARIO As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CK_SUP_ZONARIO As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_PA_Paritarie_DAASSEGNARE As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Escludi_Tutte_Paritarie_DAASSEGNARE As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Escludi_Tutte_Paritarie_ZONARIO As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Includi_Solo_Tutti_Partitarie_ZONARIO As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_PA_Paritarie_ZONARIO As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents cmdStampaInizioCiclo As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmdSincronizzaAgente As DevExpress.XtraEditors.SimpleButton
    Private WithEvents cmdCancellaAgente As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Starts True and is cleared only at the end of the Shown handler, so it stays True while the
    ''' default checkbox values are being assigned there.
    ''' </summary>
    Private _InLoading As Boolean = True

    ''' <summary>
    ''' Table mapping objects created with the form and kept for its whole lifetime.
    ''' </summary>
    Private _cMappaScuola As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_MappaScuola()
    Private _cZonario As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ZonaAgenti()

    ''' <summary>
    ''' -1 stands for no sub-agent selected, and Shown passes the same -1 to ConnettiZonarioAgente.
    ''' </summary>
    Private _IdSubAgenteSelezionato As Integer = -1
    ''' <summary>
    ''' Read only in FormClosing, where it decides whether closing the form warns the user and sends
    ''' the sync request.
    ''' </summary>
    Private _NeedToSincronizzazione As Boolean = False

    Public Sub New()

        ' InitializeComponent() viene richiesto da Progettazione Windows Form.
        InitializeComponent()

        Me._IdSubAgenteSelezionato = -1

    End Sub

    Private Sub Frm_SubAgente_Zonario_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The sync button starts hidden, and the only shown code that makes it visible is
        ' FormClosing, for the two listed agencies from 2023 on.
        Me.cmdSincronizzaAgente.Visible = False
    End Sub

    Private Sub Frm_SubAgente_Zonario_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' carico il combo del subagente
        Me.PopolaSleSubAgente()


        ' nessuno sutbagente 
        Me.SLE_SubAgente.Text = ""
        ' Connects with id -1 and "*", matching the emptied selector text and the no-selection
        ' value in _IdSubAgenteSelezionato.
        Me.ConnettiZonarioAgente(-1, "*", "")


        Dim lsubQuery_DA_Assegnare = ""

        '----------------------------------------------------------------------
        ' CARICO LE ZONE E LE SCUOLE NELLE GRIDE
        '----------------------------------------------------------------------

        '' metto di default tuttiu e tre i flag a true, cosi l asubquery prende le scuole di tiputto
        Me.CK_MM_DAASSEGNARE.Checked = True
        ' Each type checkbox is both checked and coloured dark green, so all three school types
        ' start out selected and visibly marked.
        Me.CK_MM_DAASSEGNARE.TextColor = System.Drawing.Color.DarkGreen
        Me.CK_EE_DAASSEGNARE.Checked = True
        Me.CK_EE_DAASSEGNARE.TextColor = System.Drawing.Color.DarkGreen
        Me.CK_SUP_DAASSEGNARE.Checked = True
        Me.CK_SUP_DAASSEGNARE.TextColor = System.Drawing.Color.DarkGreen

        'DA ASSEGANRE: : elaboro la subquery di ricerca in based ad queste tre flg_ee per ricerca
        lsubQuery_DA_Assegnare = ElaboraSubQueryTipoScuola("EE,MM,SU")

        ' SCUOLE DA ASSEGNARE: imposto a il focus sulla lookup edit del Res
        Me.SLE_SubAgente.Focus()


        ' Cleared as the last step, after the defaults and focus are in place, so the end of
        ' loading comes only once the form is fully set up.
        Me._InLoading = False

    End Sub


    Private Sub Frm_SubAgente_Zonario_v2_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Both tests must pass: with AnnoSocialeGlobale 2022 nothing below runs, and with 2023
        ' only Idagenzia 825 or 829 goes on, while any other agency closes with no sync.
        If XmlConfig.ConnectionString.AnnoSocialeGlobale >= 2023 Then
            If InfoAzienda._DatiAziendali.Idagenzia = 825 OrElse InfoAzienda._DatiAziendali.Idagenzia = 829 Then

                Me.cmdSincronizzaAgente.Visible = True

                ' When the flag is False, closing shows no warning and sends nothing, even for the
                ' matching year and agency.
                If _NeedToSincronizzazione Then
                    CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "Syncro Agenti", "E' Necessario sincronizzare gli Agenti!", COSTANTI.Interfacce.Messaggio.Tipo.Avviso)
                    ' Emptied before the call so that a message left by an earlier operation is
                    ' not mixed up with anything this call reports through it.
                    Errori._GenericError = ""
                    ' The request carries only the agency id, and e.Cancel is never set, so the
                    ' form closes whatever the call reports.
                    CALRIRIA.CARICAMENTODATI.CLASSI.REMOTO.ZonarioSubAgenti.InviaSincronizzaAgenti_ToRemoto(InfoAzienda._DatiAziendali.Idagenzia, Errori._GenericError)

                End If

            End If
        End If

    End Sub


End Class
