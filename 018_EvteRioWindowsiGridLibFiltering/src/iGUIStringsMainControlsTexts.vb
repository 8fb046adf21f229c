' Holds every piece of user-visible text for the auto-filter box: the caption template, check box,
' button and menu item labels, the custom-condition descriptions, the search watermark, empty-list
' messages and incremental-search hints. Each text sits in a private field that starts from a
' matching constant, and a public property exposes it. Each setter stores the new value and then
' calls CheckApplyFilterBoxSettings on the owning iGAutoFilterManager with the UIStrings flag. The
' manager reference is the only state shared across members, so it must be in place before any
' setter runs.
Option Strict On
Option Explicit On

Imports System.ComponentModel

''' <summary>
''' CA1305 is suppressed only for the String.Format(String, Object) overload, so formatting without
''' an explicit culture provider does not raise that analyzer warning. The class-level
''' Localizable(True) lets the designer write these texts to per-culture resource files when the
''' hosting form is localized.
''' </summary>
<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Globalization", "CA1305:SpecifyIFormatProvider", MessageId:="System.String.Format(System.String,System.Object)")> _
<Localizable(True)> _
Public NotInheritable Class iGUIStringsMainControlsTexts
    ''' <summary>
    ''' Friend means only code in the same assembly can create an instance. The manager passed here
    ''' is the only way fAFM gets set, so each instance stays bound to that one manager for its
    ''' lifetime.
    ''' </summary>
    Friend Sub New(ByVal afm As iGAutoFilterManager)
        fAFM = afm
    End Sub

#Region "Members, Properties"
    ''' <summary>
    ''' Assigned once in the constructor and never reassigned in this class. Every setter notifies
    ''' the manager through this field, so it must refer to the live manager before any text is
    ''' changed.
    ''' </summary>
    Private fAFM As iGAutoFilterManager

    ''' <summary>
    ''' Composite format string whose single placeholder is {0}. For example,
    ''' String.Format(cFilterBoxCaptionTemplate, "Price") would produce "Price Filter". A
    ''' replacement template should keep valid brace syntax, because unmatched braces make
    ''' String.Format throw a FormatException.
    ''' </summary>
    Private Const cFilterBoxCaptionTemplate As String = "{0} Filter"
    ''' <summary>
    ''' The field starts from the same constant that the DefaultValue attribute below names. Keeping
    ''' both tied to one constant means the designer treats an untouched property as default and
    ''' does not serialize it; if they drifted apart, the designer would write or omit the value
    ''' wrongly.
    ''' </summary>
    Private fFilterBoxCaptionTemplate As String = cFilterBoxCaptionTemplate
    ''' <summary>
    ''' DefaultValue controls designer serialization and the Reset command.
    ''' RefreshProperties.Repaint makes the property grid redraw after an edit. Localizable(True)
    ''' routes the value into resource files. The same set of attributes is repeated on every text
    ''' property below.
    ''' </summary>
    <Description("The format string for the filter box caption text.")> _
    <DefaultValue(cFilterBoxCaptionTemplate)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property FilterBoxCaptionTemplate() As String
        Get
            Return fFilterBoxCaptionTemplate
        End Get
        Set(ByVal value As String)
            ' The field is assigned before the manager is notified, so anything the manager reads
            ' back from this object during the call already sees the new text.
            fFilterBoxCaptionTemplate = value
            ' No validation or change check happens here: Nothing, an empty string or a value
            ' equal to the current one is stored as is, and the manager is still called every
            ' time.
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' The parentheses are part of the stored text, not added at display time, so a replacement
    ''' must include them if they are wanted.
    ''' </summary>
    Private Const cDefaultCheckBoxSelectAll As String = "(Select All)"
    Private fCheckBoxSelectAll As String = cDefaultCheckBoxSelectAll
    <Description("The 'Select All' check box text.")> _
    <DefaultValue(cDefaultCheckBoxSelectAll)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property CheckBoxSelectAll() As String
        Get
            Return fCheckBoxSelectAll
        End Get
        Set(ByVal value As String)
            fCheckBoxSelectAll = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' This is a separate string from CheckBoxSelectAll, so a localized value can distinguish
    ''' selecting every item from selecting only the current search matches.
    ''' </summary>
    Private Const cDefaultCheckBoxSelectAllSearchResults As String = "(Select All Search Results)"
    Private fCheckBoxSelectAllSearchResults As String = cDefaultCheckBoxSelectAllSearchResults
    <Description("The 'Select All Search Results' check box text.")> _
    <DefaultValue(cDefaultCheckBoxSelectAllSearchResults)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property CheckBoxSelectAllSearchResults() As String
        Get
            Return fCheckBoxSelectAllSearchResults
        End Get
        Set(ByVal value As String)
            fCheckBoxSelectAllSearchResults = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' Unlike Apply and the drop-down buttons, the OK and Cancel defaults carry no ampersand, so
    ''' they define no access key of their own.
    ''' </summary>
    Private Const cDefaultButtonOK As String = "OK"
    Private fButtonOK As String = cDefaultButtonOK
    <Description("The 'OK' button text.")> _
    <DefaultValue(cDefaultButtonOK)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property ButtonOK() As String
        Get
            Return fButtonOK
        End Get
        Set(ByVal value As String)
            fButtonOK = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    Private Const cDefaultButtonCancel As String = "Cancel"
    Private fButtonCancel As String = cDefaultButtonCancel
    <Description("The 'Cancel' button text.")> _
    <DefaultValue(cDefaultButtonCancel)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property ButtonCancel() As String
        Get
            Return fButtonCancel
        End Get
        Set(ByVal value As String)
            fButtonCancel = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' On a Windows Forms control, the ampersand marks the next letter as the access key, so this
    ''' default underlines A. To show a literal ampersand, a replacement text needs "&amp;&amp;".
    ''' </summary>
    Private Const cDefaultButtonApply As String = "&Apply"
    Private fButtonApply As String = cDefaultButtonApply
    <Description("The 'Apply' button text.")> _
    <DefaultValue(cDefaultButtonApply)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property ButtonApply() As String
        Get
            Return fButtonApply
        End Get
        Set(ByVal value As String)
            fButtonApply = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' The ampersand puts the access key on C. It follows the same convention as ButtonApply.
    ''' </summary>
    Private Const cDefaultDropDownButtonClear As String = "&Clear"
    Private fDropDownButtonClear As String = cDefaultDropDownButtonClear
    <Description("The 'Clear' drop-down button text.")> _
    <DefaultValue(cDefaultDropDownButtonClear)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property DropDownButtonClear() As String
        Get
            Return fDropDownButtonClear
        End Get
        Set(ByVal value As String)
            fDropDownButtonClear = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' The default access key is T, which is the same letter that the MenuItemShowInterfaceTips
    ''' default marks.
    ''' </summary>
    Private Const cDefaultDropDownButtonTools As String = "&Tools"
    Private fDropDownButtonTools As String = cDefaultDropDownButtonTools
    <Description("The 'Tools' drop-down button text.")> _
    <DefaultValue(cDefaultDropDownButtonTools)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property DropDownButtonTools() As String
        Get
            Return fDropDownButtonTools
        End Get
        Set(ByVal value As String)
            fDropDownButtonTools = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' The ampersand sits mid-text, so the access key is the C of "Column" rather than the first
    ''' letter.
    ''' </summary>
    Private Const cDefaultMenuItemClearColumnFilter As String = "Clear &Column Filter"
    Private fMenuItemClearColumnFilter As String = cDefaultMenuItemClearColumnFilter
    <Description("The 'Clear Column Filter' menu item text.")> _
    <DefaultValue(cDefaultMenuItemClearColumnFilter)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property MenuItemClearColumnFilter() As String
        Get
            Return fMenuItemClearColumnFilter
        End Get
        Set(ByVal value As String)
            fMenuItemClearColumnFilter = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' The access key falls on G, which sets this item apart from the column-level clear item whose
    ''' key is C.
    ''' </summary>
    Private Const cDefaultMenuItemClearGridFilter As String = "Clear &Grid Filter"
    Private fMenuItemClearGridFilter As String = cDefaultMenuItemClearGridFilter
    <Description("The 'Clear Grid Filter' menu item text.")> _
    <DefaultValue(cDefaultMenuItemClearGridFilter)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property MenuItemClearGridFilter() As String
        Get
            Return fMenuItemClearGridFilter
        End Get
        Set(ByVal value As String)
            fMenuItemClearGridFilter = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' The trailing dots are literal text and are stored and returned unchanged.
    ''' </summary>
    Private Const cDefaultMenuItemSaveGridFilter As String = "&Save Grid Filter..."
    Private fMenuItemSaveGridFilter As String = cDefaultMenuItemSaveGridFilter
    <Description("The 'Save Grid Filter' menu item text.")> _
    <DefaultValue(cDefaultMenuItemSaveGridFilter)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property MenuItemSaveGridFilter() As String
        Get
            Return fMenuItemSaveGridFilter
        End Get
        Set(ByVal value As String)
            fMenuItemSaveGridFilter = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' The ampersand falls on the o of "Restore", so the key is O rather than R, which
    ''' MenuItemReapplyFilterAfterEditing marks.
    ''' </summary>
    Private Const cDefaultMenuItemRestoreGridFilter As String = "Rest&ore Grid Filter..."
    Private fMenuItemRestoreGridFilter As String = cDefaultMenuItemRestoreGridFilter
    <Description("The 'Restore Grid Filter' menu item text.")> _
    <DefaultValue(cDefaultMenuItemRestoreGridFilter)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property MenuItemRestoreGridFilter() As String
        Get
            Return fMenuItemRestoreGridFilter
        End Get
        Set(ByVal value As String)
            fMenuItemRestoreGridFilter = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' The default marks K as the access key. As with every property here, the setter notifies the
    ''' manager even if the text is unchanged.
    ''' </summary>
    Private Const cDefaultMenuItemKeepAbsentCheckedItems As String = "&Keep Absent Checked Items"
    Private fMenuItemKeepAbsentCheckedItems As String = cDefaultMenuItemKeepAbsentCheckedItems
    <Description("The 'Keep Absent Checked Items' menu item text.")> _
    <DefaultValue(cDefaultMenuItemKeepAbsentCheckedItems)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property MenuItemKeepAbsentCheckedItems() As String
        Get
            Return fMenuItemKeepAbsentCheckedItems
        End Get
        Set(ByVal value As String)
            fMenuItemKeepAbsentCheckedItems = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' The default marks R as the access key.
    ''' </summary>
    Private Const cDefaultMenuItemReapplyFilterAfterEditing As String = "&Reapply Filter After Editing"
    Private fMenuItemReapplyFilterAfterEditing As String = cDefaultMenuItemReapplyFilterAfterEditing
    <Description("The 'Reapply Filter After Editing' menu item text.")> _
    <DefaultValue(cDefaultMenuItemReapplyFilterAfterEditing)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property MenuItemReapplyFilterAfterEditing() As String
        Get
            Return fMenuItemReapplyFilterAfterEditing
        End Get
        Set(ByVal value As String)
            fMenuItemReapplyFilterAfterEditing = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' The default access key is T, the letter after the ampersand in "&amp;Tips".
    ''' </summary>
    Private Const cDefaultMenuItemShowInterfaceTips As String = "Show Interface &Tips"
    Private fMenuItemShowInterfaceTips As String = cDefaultMenuItemShowInterfaceTips
    <Description("The 'Show Interface Tips' menu item text.")> _
    <DefaultValue(cDefaultMenuItemShowInterfaceTips)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
      Public Property MenuItemShowInterfaceTips() As String
        Get
            Return fMenuItemShowInterfaceTips
        End Get
        Set(ByVal value As String)
            fMenuItemShowInterfaceTips = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' Paired with CustomConditionsAtLeastOneTrue: this text describes the And combination of the
    ''' custom condition list, and that one describes the Or combination. A localization should keep
    ''' the meanings distinct.
    ''' </summary>
    Private Const cDefaultCustomConditionsAllTrue As String = "Also show items if all conditions below are true"
    Private fCustomConditionsAllTrue As String = cDefaultCustomConditionsAllTrue
    <Description("The user-friendly description for the 'And' operator applied to the custom condition list.")> _
    <DefaultValue(cDefaultCustomConditionsAllTrue)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property CustomConditionsAllTrue() As String
        Get
            Return fCustomConditionsAllTrue
        End Get
        Set(ByVal value As String)
            fCustomConditionsAllTrue = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' This text describes the Or combination of the custom condition list; its counterpart for And
    ''' is CustomConditionsAllTrue.
    ''' </summary>
    Private Const cDefaultCustomConditionsAtLeastOneTrue As String = "Also show items if at least one condition below is true"
    Private fCustomConditionsAtLeastOneTrue As String = cDefaultCustomConditionsAtLeastOneTrue
    <Description("The user-friendly description for the 'Or' operator applied to the custom condition list.")> _
    <DefaultValue(cDefaultCustomConditionsAtLeastOneTrue)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property CustomConditionsAtLeastOneTrue() As String
        Get
            Return fCustomConditionsAtLeastOneTrue
        End Get
        Set(ByVal value As String)
            fCustomConditionsAtLeastOneTrue = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' The default marks M as the access key, following the same convention as the other drop-down
    ''' button texts.
    ''' </summary>
    Private Const cDefaultDropDownButtonMoreFilters As String = "&More Filters"
    Private fDropDownButtonMoreFilters As String = cDefaultDropDownButtonMoreFilters
    <Description("The 'More Filters' drop-down button text.")> _
    <DefaultValue(cDefaultDropDownButtonMoreFilters)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property DropDownButtonMoreFilters() As String
        Get
            Return fDropDownButtonMoreFilters
        End Get
        Set(ByVal value As String)
            fDropDownButtonMoreFilters = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' This text has no ampersand, so it defines no access key.
    ''' </summary>
    Private Const cDefaultSearchBoxWatermark As String = "Search"
    Private fSearchBoxWatermark As String = cDefaultSearchBoxWatermark
    <Description("The watermark text displayed in the search box while it contains no characters.")> _
    <DefaultValue(cDefaultSearchBoxWatermark)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property SearchBoxWatermark() As String
        Get
            Return fSearchBoxWatermark
        End Get
        Set(ByVal value As String)
            fSearchBoxWatermark = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' Separate from NoItemsInSearchResults so that an empty source list and a search with no
    ''' matches can show different messages.
    ''' </summary>
    Private Const cDefaultNoItemsAtAll As String = "No items to display."
    Private fNoItemsAtAll As String = cDefaultNoItemsAtAll
    <Description("The text displayed in the item list when it contains no items.")> _
    <DefaultValue(cDefaultNoItemsAtAll)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property NoItemsAtAll() As String
        Get
            Return fNoItemsAtAll
        End Get
        Set(ByVal value As String)
            fNoItemsAtAll = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' This message is kept apart from NoItemsAtAll so the two empty states can be worded
    ''' differently.
    ''' </summary>
    Private Const cDefaultNoItemsInSearchResults As String = "No items match your search."
    Private fNoItemsInSearchResults As String = cDefaultNoItemsInSearchResults
    <Description("The text displayed in the item list when it contains no search results.")> _
    <DefaultValue(cDefaultNoItemsInSearchResults)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property NoItemsInSearchResults() As String
        Get
            Return fNoItemsInSearchResults
        End Get
        Set(ByVal value As String)
            fNoItemsInSearchResults = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' Paired with ItemListHintPrev as the two direction labels of the item list's incremental
    ''' search window.
    ''' </summary>
    Private Const cDefaultItemListHintNext As String = "Next"
    Private fItemListHintNext As String = cDefaultItemListHintNext
    <Description("The text of the 'Next' label in the incremental search window of the item list.")> _
    <DefaultValue(cDefaultItemListHintNext)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property ItemListHintNext() As String
        Get
            Return fItemListHintNext
        End Get
        Set(ByVal value As String)
            fItemListHintNext = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' This is the backward counterpart of ItemListHintNext. Like every setter in this class,
    ''' assigning it reapplies the UIStrings settings through the manager.
    ''' </summary>
    Private Const cDefaultItemListHintPrev As String = "Previous"
    Private fItemListHintPrev As String = cDefaultItemListHintPrev
    <Description("The text of the 'Previous' label in the incremental search window of the item list.")> _
    <DefaultValue(cDefaultItemListHintPrev)> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property ItemListHintPrev() As String
        Get
            Return fItemListHintPrev
        End Get
        Set(ByVal value As String)
            fItemListHintPrev = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
#End Region
End Class
