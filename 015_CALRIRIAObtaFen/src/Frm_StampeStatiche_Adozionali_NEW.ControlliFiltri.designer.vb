Partial Class Frm_StampeStatiche_Adozionali_NEW
    Inherits DevComponents.DotNetBar.OfficeForm

    Private WithEvents cmdEsportaElenco As DevComponents.DotNetBar.ButtonX
    Private WithEvents Panel_TipoStampa As DevComponents.DotNetBar.PanelEx
    Private WithEvents Ck_AdoTotaliEditore As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_AdoAdozioniCompatte As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Ado_ValorizzazioneScuola As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_AdoEditore As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Label_TitoloTipoStampe As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Private WithEvents TextRicercaProvince As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents TxtRicercaPerEditore As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents cmd_DeselezionaTutti As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmd_SelezionaTutti As DevComponents.DotNetBar.ButtonX
    Private WithEvents Cmd_InvertiSelezione As DevComponents.DotNetBar.ButtonX
    Private WithEvents ckAbilitaSaltoPagina_Compatte As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Label_ElencoEditori As DevComponents.DotNetBar.LabelX
    Private WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Private WithEvents Panel_TipoAdozione As DevComponents.DotNetBar.PanelEx
    Private WithEvents CK_TA_NUOVAADOZIONE As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CK_TA_NONINPOSSESSO As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CK_TA_INIZIOCICLO As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CK_TA_TUTTI As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Private WithEvents Panel_eSCUSIONI As DevComponents.DotNetBar.PanelEx
    Private WithEvents ck_PA_Narrative As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_PA_Consigliati As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_PA_Dizionari As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_PA_Paritarie As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Private WithEvents ck_PA_Motorie As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_PA_Religione As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Pannello_FILTER As DevComponents.DotNetBar.PanelEx
    Private WithEvents cmd_SelezionaTutti_PROV As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmd_DeselezionaTuttiPROV As DevComponents.DotNetBar.ButtonX
    Private WithEvents Ck_Ado_PerDisciplina As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CK_TA_INIZIOCICLO_SOLO_NAD As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Escludi_Tutti_Consigliati As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Includi_Solo_Tutti_Consigliati As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ckAbilitaSaltoPagina_Valorizzate As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Escludi_Tutti_Paritarie As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Includi_Solo_Tutti_Paritarie As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Panel_SubAgente As DevComponents.DotNetBar.PanelEx
End Class
