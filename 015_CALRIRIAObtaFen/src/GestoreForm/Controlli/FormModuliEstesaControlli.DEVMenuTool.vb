' Sets which RibbonBar items are enabled for each form mode (search, insert, redo, no records,
' records present) by matching each item's trimmed upper-case name, and also offers an index-range
' helper. Most mode methods set every item, but PutItem_InRecordNONZero only disables and leaves
' the rest as a prior call left them. PutItem_SerchMod relabels RSEARCH to "Mostra" and
' PutItem_redo sets it back to "Cerca", so the button text depends on which of these ran last.
Option Compare Text
Imports DevComponents.DotNetBar
Namespace GestoreForm.Controlli
Public Class DEVMenuTool

    ''' <summary>
    ''' The range is inclusive at both ends, so 2 to 4 touches three items. indiceFrom greater than
    ''' indiceTo does nothing, and an index past Items.Count - 1 throws.
    ''' </summary>
    Public Shared Sub PutItem_abilitaDisabilita(Ctl As RibbonBar, indiceFrom As Integer, indiceTo As Integer, FlagAbilita As Boolean)
        For indice As Integer = indiceFrom To indiceTo
            Ctl.Items(indice).Enabled = FlagAbilita
        Next
    End Sub

    '-------------------------------
    'abilito e disabilito i tasti in
    'SearchMod
    '-------------------------------
    Public Shared Sub PutItem_SerchMod(Ctl As RibbonBar)
        For x As Integer = 0 To Ctl.Items.Count - 1
            ' Only RREDO and RSEARCH stay enabled, and RSEARCH is relabelled "Mostra" so it reads
            ' as starting the search.
            If Ctl.Items(x).Name.ToString.Trim.ToUpper <> "RREDO" AndAlso Ctl.Items(x).Name.ToString.Trim.ToUpper <> "RSEARCH" Then
                Ctl.Items(x).Enabled = False
            Else
                Ctl.Items(x).Enabled = True
                If Ctl.Items(x).Name.ToString.Trim.ToUpper = "RSEARCH" Then
                    Ctl.Items(x).Text = "Mostra"
                End If

            End If
        Next
    End Sub

    '-------------------------------
    'abilito e disabilito i tasti in
    'InsertMod
    '-------------------------------
    Public Shared Sub PutItem_InsertMod(Ctl As RibbonBar)
        For x As Integer = 0 To Ctl.Items.Count - 1
            ' Five items stay enabled (RREDO, RSAVE, RESCI, R_HELP, RVALIDA); every other item is
            ' disabled.
            If Ctl.Items(x).Name.ToString.Trim.ToUpper <> "RREDO" AndAlso
            Ctl.Items(x).Name.ToString.Trim.ToUpper <> "RSAVE" AndAlso
            Ctl.Items(x).Name.ToString.Trim.ToUpper <> "RESCI" AndAlso
            Ctl.Items(x).Name.ToString.Trim.ToUpper <> "R_HELP" AndAlso
            Ctl.Items(x).Name.ToString.Trim.ToUpper <> "RVALIDA" Then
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
    Public Shared Sub PutItem_redo(Ctl As RibbonBar)
        For x As Integer = 0 To Ctl.Items.Count - 1
            ' This is the reverse of search mode: everything except RREDO and RSAVE is enabled,
            ' and RSEARCH gets its "Cerca" label back.
            If Ctl.Items(x).Name.ToString.Trim.ToUpper <> "RREDO" AndAlso Ctl.Items(x).Name.ToString.Trim.ToUpper <> "RSAVE" Then
                Ctl.Items(x).Enabled = True
                If Ctl.Items(x).Name.ToString.Trim.ToUpper = "RSEARCH" Then
                    Ctl.Items(x).Text = "Cerca"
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
    Public Shared Sub PutItem_InRecordZero(Ctl As RibbonBar)
        For x As Integer = 0 To Ctl.Items.Count - 1
            ' Only RADD and RSAVE remain enabled when there are no records.
            If Ctl.Items(x).Name.ToString.Trim.ToUpper <> "RADD" AndAlso Ctl.Items(x).Name.ToString.Trim.ToUpper <> "RSAVE" Then
                Ctl.Items(x).Enabled = False
            Else
                Ctl.Items(x).Enabled = True
            End If
        Next
    End Sub

    Public Shared Sub PutItem_InRecordNONZero(Ctl As RibbonBar)
        For x As Integer = 0 To Ctl.Items.Count - 1
            ' Only RREDO and RSAVE are disabled; other items keep their current state.
            If (Ctl.Items(x).Name.ToString.Trim.ToUpper = "RREDO" OrElse Ctl.Items(x).Name.ToString.Trim.ToUpper = "RSAVE") Then
                Ctl.Items(x).Enabled = False
            End If
        Next
    End Sub

End Class
End Namespace
