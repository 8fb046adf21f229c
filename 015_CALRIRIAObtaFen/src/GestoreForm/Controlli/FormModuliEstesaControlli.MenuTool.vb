' Sets which items are enabled on a DotNetBar Bar or a WinForms ToolStrip for each form mode,
' matching items by trimmed upper-case names that start with T. Most modes come as Bar and
' ToolStrip overloads with the same name lists, which must be kept in step. Search mode exists
' only for ToolStrip and changes TSEARCH's text, color and tooltip, which only the ToolStrip
' PutItem_redo sets back. Unlike the RibbonBar counterpart, records-present mode here explicitly
' enables every item it does not disable, and no-records mode enables TADD, TCHIUDI and TESCI
' rather than TSAVE.
Option Compare Text
Imports System.Windows.Forms
Imports DevComponents.DotNetBar
Namespace GestoreForm.Controlli
Public Class MenuTool
    ''' <summary>
    ''' The index range is inclusive, so 0 to 2 touches three items. From greater than To does
    ''' nothing, and an index past the last item throws.
    ''' </summary>
    Public Shared Sub PutItem_abilitaDisabilita(Ctl As Bar, indiceFrom As Integer, indiceTo As Integer, FlagAbilita As Boolean)
        For indice As Integer = indiceFrom To indiceTo
            Ctl.Items(indice).Enabled = FlagAbilita
        Next
    End Sub

    ''' <summary>
    ''' Applies the same inclusive range rule to ToolStrip items.
    ''' </summary>
    Public Shared Sub PutItem_abilitaDisabilita(Ctl As ToolStrip, indiceFrom As Integer, indiceTo As Integer, FlagAbilita As Boolean)
        For indice As Integer = indiceFrom To indiceTo
            Ctl.Items(indice).Enabled = FlagAbilita
        Next
    End Sub

    '-------------------------------
    'abilito e disabilito i tasti in
    'SearchMod
    '-------------------------------
    Public Shared Sub PutItem_SerchMod(Ctl As ToolStrip)
        For x As Integer = 0 To Ctl.Items.Count - 1
            ' Only TREDO and TSEARCH stay enabled in search mode.
            If Ctl.Items(x).Name.ToString.Trim.ToUpper <> "TREDO" AndAlso Ctl.Items(x).Name.ToString.Trim.ToUpper <> "TSEARCH" Then
                Ctl.Items(x).Enabled = False
            Else
                Ctl.Items(x).Enabled = True
                If Ctl.Items(x).Name.ToString.Trim.ToUpper = "TSEARCH" Then
                    ' Relabels, recolors and changes the tooltip together so TSEARCH reads as
                    ' starting the search. PutItem_redo(ToolStrip) restores all three.
                    Ctl.Items(x).Text = "Mostra"
                    Ctl.Items(x).ForeColor = Color.DarkBlue
                    Ctl.Items(x).ToolTipText = "Cliccare per avviare la ricerca"
                End If
            End If
        Next
    End Sub

    '-------------------------------
    'abilito e disabilito i tasti in
    'InsertMod
    '-------------------------------
    Public Shared Sub PutItem_InsertMod(Ctl As Bar)
        For x As Integer = 0 To Ctl.Items.Count - 1
            ' Five items stay enabled (TREDO, TSAVE, TESCI, T_HELP, TVALIDA); every other item is
            ' disabled.
            If Ctl.Items(x).Name.ToString.Trim.ToUpper <> "TREDO" AndAlso
                Ctl.Items(x).Name.ToString.Trim.ToUpper <> "TSAVE" AndAlso
                Ctl.Items(x).Name.ToString.Trim.ToUpper <> "TESCI" AndAlso
                Ctl.Items(x).Name.ToString.Trim.ToUpper <> "T_HELP" AndAlso
                Ctl.Items(x).Name.ToString.Trim.ToUpper <> "TVALIDA" Then
                Ctl.Items(x).Enabled = False
            Else
                Ctl.Items(x).Enabled = True
            End If
        Next
    End Sub
    '-------------------------------
    'abilito e disabilito i tasti in
    'InsertMod
    '-------------------------------
    Public Shared Sub PutItem_InsertMod(Ctl As ToolStrip)
        For x As Integer = 0 To Ctl.Items.Count - 1
            ' Uses the same five names as the Bar overload, so a change to one list needs the same
            ' change here.
            If Ctl.Items(x).Name.ToString.Trim.ToUpper <> "TREDO" AndAlso
                Ctl.Items(x).Name.ToString.Trim.ToUpper <> "TSAVE" AndAlso
                Ctl.Items(x).Name.ToString.Trim.ToUpper <> "TESCI" AndAlso
                Ctl.Items(x).Name.ToString.Trim.ToUpper <> "T_HELP" AndAlso
                Ctl.Items(x).Name.ToString.Trim.ToUpper <> "TVALIDA" Then
                Ctl.Items(x).Enabled = False
            Else
                Ctl.Items(x).Enabled = True
            End If
        Next
    End Sub

    '-------------------------------
    'abilito e disabilito i tasti in
    'REDOMod
    '-------------------------------
    Public Shared Sub PutItem_redo(Ctl As Bar)
        For x As Integer = 0 To Ctl.Items.Count - 1
            ' Enables everything except TREDO and TSAVE. The Bar overload does not touch TSEARCH's
            ' label, since no Bar search-mode method changes it.
            If Ctl.Items(x).Name.ToString.Trim.ToUpper <> "TREDO" AndAlso Ctl.Items(x).Name.ToString.Trim.ToUpper <> "TSAVE" Then
                Ctl.Items(x).Enabled = True
            Else
                Ctl.Items(x).Enabled = False
            End If
        Next

    End Sub
    '-------------------------------
    'abilito e disabilito i tasti in
    'REDOMod
    '-------------------------------
    Public Shared Sub PutItem_redo(Ctl As ToolStrip)
        For x As Integer = 0 To Ctl.Items.Count - 1
            If Ctl.Items(x).Name.ToString.Trim.ToUpper <> "TREDO" AndAlso Ctl.Items(x).Name.ToString.Trim.ToUpper <> "TSAVE" Then
                Ctl.Items(x).Enabled = True
                ' Undoes the search-mode styling: text "Cerca", black text and tooltip "Cerca".
                If Ctl.Items(x).Name.ToString.Trim.ToUpper = "TSEARCH" Then
                    Ctl.Items(x).Text = "Cerca"
                    Ctl.Items(x).ForeColor = Color.Black
                    Ctl.Items(x).ToolTipText = "Cerca"
                End If
            Else
                Ctl.Items(x).Enabled = False
            End If
        Next

    End Sub

    '-------------------------------
    'abilito e disabilito i tasti in
    'InRecordZero
    '-------------------------------
    Public Shared Sub PutItem_InRecordZero(Ctl As Bar)
        For x As Integer = 0 To Ctl.Items.Count - 1
            ' Three items are enabled and all others disabled, including TSAVE and TREDO. Under
            ' Option Compare Text, Select Case also matches case-insensitively.
            Select Case Ctl.Items(x).Name.ToString.Trim.ToUpper
                Case "TADD", "TCHIUDI", "TESCI"
                    Ctl.Items(x).Enabled = True
                Case Else
                    Ctl.Items(x).Enabled = False
            End Select
        Next
    End Sub

    '-------------------------------
    'abilito e disabilito i tasti in
    'InRecordZero
    '-------------------------------
    Public Shared Sub PutItem_InRecordZero(Ctl As ToolStrip)
        For x As Integer = 0 To Ctl.Items.Count - 1
            ' Uses the same three enabled names as the Bar overload.
            Select Case Ctl.Items(x).Name.ToString.Trim.ToUpper
                Case "TADD", "TCHIUDI", "TESCI"
                    Ctl.Items(x).Enabled = True
                Case Else
                    Ctl.Items(x).Enabled = False
            End Select
        Next
    End Sub

    Public Shared Sub PutItem_InRecordNONZero(Ctl As Bar)
        For x As Integer = 0 To Ctl.Items.Count - 1
            ' TREDO and TSAVE are disabled, and every other item is explicitly re-enabled. This
            ' undoes a previous PutItem_InRecordZero.
            If (Ctl.Items(x).Name.ToString.Trim.ToUpper = "TREDO" OrElse Ctl.Items(x).Name.ToString.Trim.ToUpper = "TSAVE") Then
                Ctl.Items(x).Enabled = False
            Else
                Ctl.Items(x).Enabled = True
            End If
        Next
    End Sub

    Public Shared Sub PutItem_InRecordNONZero(Ctl As ToolStrip)
        For x As Integer = 0 To Ctl.Items.Count - 1
            ' Uses the same rule as the Bar overload: only TREDO and TSAVE end up disabled.
            If (Ctl.Items(x).Name.ToString.Trim.ToUpper = "TREDO" OrElse Ctl.Items(x).Name.ToString.Trim.ToUpper = "TSAVE") Then
                Ctl.Items(x).Enabled = False
            Else
                Ctl.Items(x).Enabled = True
            End If
        Next
    End Sub

End Class
End Namespace
