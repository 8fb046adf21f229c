' Holds the user-visible texts of the auto-filter dialog in four sealed classes: tooltips for the
' main controls, item-list texts, words for the filter tooltip, and names of the custom filter
' operators. Each text sits in a private field that starts from a private constant, and the same
' constant feeds the DefaultValue attribute, so the designer and the property grid's Reset compare
' against exactly the starting text. The manager creates each class through a Friend constructor
' and passes itself in. Every setter stores the new text first and then calls
' CheckApplyFilterBoxSettings with the UIStrings flag, so the manager can push the change to the
' filter box. Getters only read the field, and no setter validates or compares the value it
' receives.
Option Explicit On
Option Strict On

Imports System.ComponentModel

#Region "iGUIPart"

''' <summary>
''' Contains all tooltips of the filter dialog main UI controls.
''' </summary>
<Localizable(True)> Public NotInheritable Class iGUIStringsMainControlsToolTips
    Inherits Object

    ''' <summary>
    ''' Friend keeps construction inside this assembly, so outside code reaches these texts only
    ''' through an instance the manager hands out. The afm argument must not be Nothing: every
    ''' setter in the class dereferences fAFM with no check, and would throw NullReferenceException
    ''' on the first assignment.
    ''' </summary>
    Friend Sub New(ByVal afm As iGAutoFilterManager)
        ' In Visual Basic, field initializers run before this assignment, so every text already
        ' holds its default before the manager gets the object, and construction itself sends no
        ' notification.
        fAFM = afm
    End Sub

    ''' <summary>
    ''' Back-reference to the owning manager. It is set once in the constructor and only read after
    ''' that; it is the only path by which a changed text reaches the dialog.
    ''' </summary>
    Private fAFM As iGAutoFilterManager

#Region "Item List"

    ''' <summary>
    ''' This constant both initializes the field and supplies DefaultValue. As a result, the
    ''' designer serializes ItemListLine1 only when it differs from this text, and editing the
    ''' constant moves the initial value and the serialization baseline together.
    ''' </summary>
    Private Const cDefaultItemListLine1 As String = "Click or press Space to select/deselect"
    ''' <summary>
    ''' The 1st line of the tooltip for the item list.
    ''' </summary>
    <Description("The 1st line of the tooltip for the item list."), _
     DefaultValue(cDefaultItemListLine1), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property ItemListLine1() As String
        Get
            ' Returns the text exactly as it was last stored. That may be Nothing or empty,
            ' because the setter accepts any value.
            Return fItemListLine1
        End Get
        Set(ByVal value As String)
            ' The field is assigned before the manager is notified, so when
            ' CheckApplyFilterBoxSettings applies the UIStrings settings it already sees the new
            ' text.
            fItemListLine1 = value
            ' This runs on every assignment, even when the new value equals the current one, so a
            ' repeated set repeats the notification. The call passes only the UIStrings flag and
            ' no property name, and every property in these four classes passes that same flag.
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    ''' <summary>
    ''' Starts at the default so a new instance is usable without any setter call. A field
    ''' initializer does not go through the setter, so it triggers no CheckApplyFilterBoxSettings
    ''' call.
    ''' </summary>
    Private fItemListLine1 As String = cDefaultItemListLine1

    ''' <summary>
    ''' This is the second of the item-list tooltip pair. The parentheses belong to the default text
    ''' itself; nothing in this class adds them, so a replacement without them has none.
    ''' </summary>
    Private Const cDefaultItemListLine2 As String = "(Start typing to seek)"
    ''' <summary>
    ''' The 2nd line of the tooltip for the item list.
    ''' </summary>
    <Description("The 2nd line of the tooltip for the item list."), _
     DefaultValue(cDefaultItemListLine2), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property ItemListLine2() As String
        Get
            ' Like every getter in these classes, this one has no side effect, so the property
            ' grid and the manager may read it any number of times.
            Return fItemListLine2
        End Get
        Set(ByVal value As String)
            fItemListLine2 = value
            ' Setting Line1 and then Line2 produces two separate notifications, each carrying the
            ' whole UIStrings flag. No batching happens here.
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fItemListLine2 As String = cDefaultItemListLine2

#End Region  ' Item List.

#Region "Custom Filter List - Operator Column"

    ''' <summary>
    ''' The Operator, Parameter, Date Picker and Remove Icon regions each hold a Line1/Line2 pair
    ''' for one column of the custom filter list. Each pair follows the item-list pattern: a short
    ''' label, then a parenthesized hint of the action.
    ''' </summary>
    Private Const cDefaultCustomFilterOperatorLine1 As String = "Condition operator"
    ''' <summary>
    ''' The 1st line of the tooltip for the 'Operator' column in the custom filter list.
    ''' </summary>
    <Description("The 1st line of the tooltip for the 'Operator' column in the custom filter list."), _
     DefaultValue(cDefaultCustomFilterOperatorLine1), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property CustomFilterOperatorLine1() As String
        Get
            Return fCustomFilterOperatorLine1
        End Get
        Set(ByVal value As String)
            fCustomFilterOperatorLine1 = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fCustomFilterOperatorLine1 As String = cDefaultCustomFilterOperatorLine1

    ''' <summary>
    ''' Like the other Line2 defaults, this hint names keys that act on the column. The setter
    ''' stores the words as given and neither binds nor checks any key.
    ''' </summary>
    Private Const cDefaultCustomFilterOperatorLine2 As String = "(Click or press Space to change)"
    ''' <summary>
    ''' The 2nd line of the tooltip for the 'Operator' column in the custom filter list.
    ''' </summary>
    <Description("The 2nd line of the tooltip for the 'Operator' column in the custom filter list."), _
     DefaultValue(cDefaultCustomFilterOperatorLine2), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property CustomFilterOperatorLine2() As String
        Get
            Return fCustomFilterOperatorLine2
        End Get
        Set(ByVal value As String)
            fCustomFilterOperatorLine2 = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fCustomFilterOperatorLine2 As String = cDefaultCustomFilterOperatorLine2

#End Region  ' Operator Column.

#Region "Custom Filter List - Parameter Column"

    ''' <summary>
    ''' Label line for the Parameter column. Its Line2 partner below carries the editing hint.
    ''' </summary>
    Private Const cDefaultCustomFilterParameterLine1 As String = "Condition parameter"
    ''' <summary>
    ''' The 1st line of the tooltip for the 'Parameter' column in the custom filter list.
    ''' </summary>
    <Description("The 1st line of the tooltip for the 'Parameter' column in the custom filter list."), _
     DefaultValue(cDefaultCustomFilterParameterLine1), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property CustomFilterParameterLine1() As String
        Get
            Return fCustomFilterParameterLine1
        End Get
        Set(ByVal value As String)
            fCustomFilterParameterLine1 = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fCustomFilterParameterLine1 As String = cDefaultCustomFilterParameterLine1

    ''' <summary>
    ''' This default lists three ways to begin editing. Only the wording lives here; changing it
    ''' does not change how editing starts.
    ''' </summary>
    Private Const cDefaultCustomFilterParameterLine2 As String = "(Click, press Space or start typing to edit)"
    ''' <summary>
    ''' The 2nd line of the tooltip for the 'Parameter' column in the custom filter list.
    ''' </summary>
    <Description("The 2nd line of the tooltip for the 'Parameter' column in the custom filter list."), _
     DefaultValue(cDefaultCustomFilterParameterLine2), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property CustomFilterParameterLine2() As String
        Get
            Return fCustomFilterParameterLine2
        End Get
        Set(ByVal value As String)
            fCustomFilterParameterLine2 = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fCustomFilterParameterLine2 As String = cDefaultCustomFilterParameterLine2

#End Region  ' Parameter Column.

#Region "Custom Filter List - Date Picker Column"

    ''' <summary>
    ''' Label line for the Date Picker column of the custom filter list.
    ''' </summary>
    Private Const cDefaultCustomFilterDatePickerLine1 As String = "Date picker"
    ''' <summary>
    ''' The 1st line of the tooltip for the 'Date Picker' column in the custom filter list.
    ''' </summary>
    <Description("The 1st line of the tooltip for the 'Date Picker' column in the custom filter list."), _
     DefaultValue(cDefaultCustomFilterDatePickerLine1), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property CustomFilterDatePickerLine1() As String
        Get
            Return fCustomFilterDatePickerLine1
        End Get
        Set(ByVal value As String)
            fCustomFilterDatePickerLine1 = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fCustomFilterDatePickerLine1 As String = cDefaultCustomFilterDatePickerLine1

    ''' <summary>
    ''' Hint for opening the date selection; like the other hints, it is plain text with the
    ''' parentheses included.
    ''' </summary>
    Private Const cDefaultCustomFilterDatePickerLine2 As String = "(Click or press Space to select date)"
    ''' <summary>
    ''' The 2nd line of the tooltip for the 'Date Picker' column in the custom filter list.
    ''' </summary>
    <Description("The 2nd line of the tooltip for the 'Date Picker' column in the custom filter list."), _
     DefaultValue(cDefaultCustomFilterDatePickerLine2), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property CustomFilterDatePickerLine2() As String
        Get
            Return fCustomFilterDatePickerLine2
        End Get
        Set(ByVal value As String)
            fCustomFilterDatePickerLine2 = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fCustomFilterDatePickerLine2 As String = cDefaultCustomFilterDatePickerLine2

#End Region  ' Date Picker Column.

#Region "Custom Filter List - Remove Icon Column"

    ''' <summary>
    ''' Label line for the Remove Icon column. The pair follows the same label-then-hint layout as
    ''' the three columns above.
    ''' </summary>
    Private Const cDefaultCustomFilterRemoveIconLine1 As String = "Remove icon"
    ''' <summary>
    ''' The 1st line of the tooltip for the 'Remove Icon' column in the custom filter list.
    ''' </summary>
    <Description("The 1st line of the tooltip for the 'Remove Icon' column in the custom filter list."), _
     DefaultValue(cDefaultCustomFilterRemoveIconLine1), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property CustomFilterRemoveIconLine1() As String
        Get
            Return fCustomFilterRemoveIconLine1
        End Get
        Set(ByVal value As String)
            fCustomFilterRemoveIconLine1 = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fCustomFilterRemoveIconLine1 As String = cDefaultCustomFilterRemoveIconLine1

    ''' <summary>
    ''' The default describes removal of one condition. The removal itself is not performed anywhere
    ''' in this class.
    ''' </summary>
    Private Const cDefaultCustomFilterRemoveIconLine2 As String = "(Click or press Space to remove condition)"
    ''' <summary>
    ''' The 2nd line of the tooltip for the 'Remove Icon' column in the custom filter list.
    ''' </summary>
    <Description("The 2nd line of the tooltip for the 'Remove Icon' column in the custom filter list."), _
     DefaultValue(cDefaultCustomFilterRemoveIconLine2), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property CustomFilterRemoveIconLine2() As String
        Get
            Return fCustomFilterRemoveIconLine2
        End Get
        Set(ByVal value As String)
            fCustomFilterRemoveIconLine2 = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fCustomFilterRemoveIconLine2 As String = cDefaultCustomFilterRemoveIconLine2

#End Region  ' Remove Icon Column.

#Region "Buttons"

    ''' <summary>
    ''' The button tooltips carry their shortcut in parentheses, for example Enter for OK and Escape
    ''' for Cancel. Translating or dropping the key name changes only the displayed text.
    ''' </summary>
    Private Const cDefaultButtonOK As String = "Apply filter and close dialog (Enter)"
    ''' <summary>
    ''' The 'OK' button tooltip.
    ''' </summary>
    <Description("The 'OK' button tooltip."), _
     DefaultValue(cDefaultButtonOK), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property ButtonOK() As String
        Get
            Return fButtonOK
        End Get
        Set(ByVal value As String)
            fButtonOK = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fButtonOK As String = cDefaultButtonOK

    ''' <summary>
    ''' Cancel mirrors OK: a description followed by the key in parentheses. The two are stored and
    ''' notified independently.
    ''' </summary>
    Private Const cDefaultButtonCancel As String = "Discard changes and close dialog (Escape)"
    ''' <summary>
    ''' The 'Cancel' button tooltip.
    ''' </summary>
    <Description("The 'Cancel' button tooltip."), _
     DefaultValue(cDefaultButtonCancel), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property ButtonCancel() As String
        Get
            Return fButtonCancel
        End Get
        Set(ByVal value As String)
            fButtonCancel = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fButtonCancel As String = cDefaultButtonCancel

    ''' <summary>
    ''' Apply names Alt+A. A is the only Alt letter among the three plain button tooltips; OK and
    ''' Cancel use Enter and Escape.
    ''' </summary>
    Private Const cDefaultButtonApply As String = "Apply filter without closing dialog (Alt+A)"
    ''' <summary>
    ''' The 'Apply' button tooltip.
    ''' </summary>
    <Description("The 'Apply' button tooltip."), _
     DefaultValue(cDefaultButtonApply), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property ButtonApply() As String
        Get
            Return fButtonApply
        End Get
        Set(ByVal value As String)
            fButtonApply = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fButtonApply As String = cDefaultButtonApply

#End Region  ' Buttons.

#Region "Drop-Down Buttons"

    ''' <summary>
    ''' The Alt letters named across these defaults are A for Apply, C, M and T for the three
    ''' drop-downs, and E for the union combo box. They are all different, so no two tooltips
    ''' advertise the same combination.
    ''' </summary>
    Private Const cDefaultDropDownButtonClear As String = "Clear filter commands (Alt+C)"
    ''' <summary>
    ''' The 'Clear' drop-down button tooltip.
    ''' </summary>
    <Description("The 'Clear' drop-down button tooltip."), _
     DefaultValue(cDefaultDropDownButtonClear), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property DropDownButtonClear() As String
        Get
            Return fDropDownButtonClear
        End Get
        Set(ByVal value As String)
            fDropDownButtonClear = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fDropDownButtonClear As String = cDefaultDropDownButtonClear

    ''' <summary>
    ''' Named MoreFilters, but its default describes adding a custom condition. The text is what
    ''' users read; the property name is only the identifier.
    ''' </summary>
    Private Const cDefaultDropDownButtonMoreFilters As String = "Add custom condition (Alt+M)"
    ''' <summary>
    ''' The 'More Filters' drop-down button tooltip.
    ''' </summary>
    <Description("The 'More Filters' drop-down button tooltip."), _
     DefaultValue(cDefaultDropDownButtonMoreFilters), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property DropDownButtonMoreFilters() As String
        Get
            Return fDropDownButtonMoreFilters
        End Get
        Set(ByVal value As String)
            fDropDownButtonMoreFilters = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fDropDownButtonMoreFilters As String = cDefaultDropDownButtonMoreFilters

    ''' <summary>
    ''' Default tooltip for the Tools drop-down, naming Alt+T.
    ''' </summary>
    Private Const cDefaultDropDownButtonTools As String = "Extra tools (Alt+T)"
    ''' <summary>
    ''' The 'Tools' drop-down button tooltip.
    ''' </summary>
    <Description("The 'Tools' drop-down button tooltip."), _
     DefaultValue(cDefaultDropDownButtonTools), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property DropDownButtonTools() As String
        Get
            Return fDropDownButtonTools
        End Get
        Set(ByVal value As String)
            fDropDownButtonTools = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fDropDownButtonTools As String = cDefaultDropDownButtonTools

#End Region  ' Drop-Down Buttons.

#Region "Custom Conditions Union"

    ''' <summary>
    ''' This is the longest default in the class. It describes the combo box that sets how custom
    ''' conditions combine, and names Alt+E as the toggle key.
    ''' </summary>
    Private Const cDefaultComboBoxCustomConditionsUnion As String = "Defines how custom conditions are evaluated together (Alt+E to toggle)"
    ''' <summary>
    ''' The tooltip for the combo box which defines how the custom conditions are evaluated together.
    ''' </summary>
    <Description("The tooltip for the combo box which defines how the custom conditions are evaluated together."), _
     DefaultValue(cDefaultComboBoxCustomConditionsUnion), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property ComboBoxCustomConditionsUnion() As String
        Get
            Return fComboBoxCustomConditionsUnion
        End Get
        Set(ByVal value As String)
            fComboBoxCustomConditionsUnion = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fComboBoxCustomConditionsUnion As String = cDefaultComboBoxCustomConditionsUnion

#End Region  ' Custom Conditions Union.

#Region "Search Box"

    ''' <summary>
    ''' Tooltip for the search box above the item list. Its default describes the box as a substring
    ''' filter over the items.
    ''' </summary>
    Private Const cDefaultSearchBox As String = "Item list substring filter"
    ''' <summary>
    ''' The tooltip for the item list search box.
    ''' </summary>
    <Description("The tooltip for the item list search box."), _
     DefaultValue(cDefaultSearchBox), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property SearchBox() As String
        Get
            Return fSearchBox
        End Get
        Set(ByVal value As String)
            fSearchBox = value
            ' Even a tooltip change triggers the UIStrings notification. These classes use one
            ' flag for tooltips, item texts, filter words and operator names alike.
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fSearchBox As String = cDefaultSearchBox

#End Region  ' Search Box.

End Class

''' <summary>
''' Contains selected strings of items and check boxes.
''' </summary>
<Localizable(True)> Public NotInheritable Class iGUIStringsItemList
    Inherits Object

    ''' <summary>
    ''' Same construction pattern as the tooltip class: the manager passes itself, and the five text
    ''' fields already hold their defaults.
    ''' </summary>
    Friend Sub New(ByVal afm As iGAutoFilterManager)
        fAFM = afm
    End Sub

    ''' <summary>
    ''' Read only by the five setters below, each of which forwards a change to the manager.
    ''' </summary>
    Private fAFM As iGAutoFilterManager

    ''' <summary>
    ''' The parentheses here, and the angle brackets in the three check-box texts, set these entries
    ''' apart visually from ordinary values. The code in this class does not mark them in any other
    ''' way.
    ''' </summary>
    Private Const cDefaultBlankItem As String = "(Blank)"
    ''' <summary>
    ''' The blank item text.
    ''' </summary>
    <Description("The blank item text."), _
     DefaultValue(cDefaultBlankItem), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property BlankItem() As String
        Get
            Return fBlankItem
        End Get
        Set(ByVal value As String)
            fBlankItem = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fBlankItem As String = cDefaultBlankItem

    ''' <summary>
    ''' Checked, Unchecked and Indeterminate give one text for each of the three check-box states.
    ''' Each is a separate property, so each is localized separately.
    ''' </summary>
    Private Const cDefaultCheckBoxChecked As String = "<Checked>"
    ''' <summary>
    ''' The text that represents a checked check box.
    ''' </summary>
    <Description("The text that represents a checked check box."), _
     DefaultValue(cDefaultCheckBoxChecked), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property CheckBoxChecked() As String
        Get
            Return fCheckBoxChecked
        End Get
        Set(ByVal value As String)
            fCheckBoxChecked = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fCheckBoxChecked As String = cDefaultCheckBoxChecked

    Private Const cDefaultCheckBoxUnchecked As String = "<Unchecked>"
    ''' <summary>
    ''' The text that represents an unchecked check box.
    ''' </summary>
    <Description("The text that represents an unchecked check box."), _
     DefaultValue(cDefaultCheckBoxUnchecked), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property CheckBoxUnchecked() As String
        Get
            Return fCheckBoxUnchecked
        End Get
        Set(ByVal value As String)
            fCheckBoxUnchecked = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fCheckBoxUnchecked As String = cDefaultCheckBoxUnchecked

    Private Const cDefaultCheckBoxIndeterminate As String = "<Indeterminate>"
    ''' <summary>
    ''' The text that represents a check box with indeterminate state.
    ''' </summary>
    <Description("The text that represents a check box with indeterminate state."), _
     DefaultValue(cDefaultCheckBoxIndeterminate), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property CheckBoxIndeterminate() As String
        Get
            Return fCheckBoxIndeterminate
        End Get
        Set(ByVal value As String)
            fCheckBoxIndeterminate = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fCheckBoxIndeterminate As String = cDefaultCheckBoxIndeterminate

    ''' <summary>
    ''' Called an addition, so it is text attached to an absent item's own text. The default has no
    ''' leading space; any separator between the two is not part of this string.
    ''' </summary>
    Private Const cDefaultAbsentItemAddition As String = "(absent)"
    ''' <summary>
    ''' The special text added to absent items.
    ''' </summary>
    <Description("The special text added to absent items."), _
     DefaultValue(cDefaultAbsentItemAddition), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property AbsentItemAddition() As String
        Get
            Return fAbsentItemAddition
        End Get
        Set(ByVal value As String)
            fAbsentItemAddition = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fAbsentItemAddition As String = cDefaultAbsentItemAddition

End Class

''' <summary>
''' Contains strings for the filter tooltip.
''' </summary>
<Localizable(True)> Public NotInheritable Class iGUIStringsFilterToolTip
    Inherits Object

    ''' <summary>
    ''' Third class built the same way. It holds four texts: three operator words and the text shown
    ''' when nothing is filtered.
    ''' </summary>
    Friend Sub New(ByVal afm As iGAutoFilterManager)
        fAFM = afm
    End Sub

    Private fAFM As iGAutoFilterManager

    ''' <summary>
    ''' The operator words default to upper case (IN, AND, OR), which sets them apart from
    ''' surrounding values in the filter tooltip. The setters keep whatever case is assigned.
    ''' </summary>
    Private Const cDefaultOperatorIn As String = "IN"
    ''' <summary>
    ''' The 'In' operator text.
    ''' </summary>
    <Description("The 'In' operator text."), _
     DefaultValue(cDefaultOperatorIn), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property OperatorIn() As String
        Get
            Return fOperatorIn
        End Get
        Set(ByVal value As String)
            fOperatorIn = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fOperatorIn As String = cDefaultOperatorIn

    Private Const cDefaultOperatorAnd As String = "AND"
    ''' <summary>
    ''' The 'And' operator text.
    ''' </summary>
    <Description("The 'And' operator text."), _
     DefaultValue(cDefaultOperatorAnd), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property OperatorAnd() As String
        Get
            Return fOperatorAnd
        End Get
        Set(ByVal value As String)
            fOperatorAnd = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fOperatorAnd As String = cDefaultOperatorAnd

    ''' <summary>
    ''' OR pairs with AND above. Both are separate properties, so a translation must set each one.
    ''' </summary>
    Private Const cDefaultOperatorOr As String = "OR"
    ''' <summary>
    ''' The 'Or' operator text.
    ''' </summary>
    <Description("The 'Or' operator text."), _
     DefaultValue(cDefaultOperatorOr), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property OperatorOr() As String
        Get
            Return fOperatorOr
        End Get
        Set(ByVal value As String)
            fOperatorOr = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fOperatorOr As String = cDefaultOperatorOr

    ''' <summary>
    ''' Unlike the upper-case operator words, this default is in parentheses, matching the style of
    ''' BlankItem.
    ''' </summary>
    Private Const cDefaultShowingAll As String = "(Showing All)"
    ''' <summary>
    ''' The text displayed when no filter is set.
    ''' </summary>
    <Description("The text displayed when no filter is set."), _
     DefaultValue(cDefaultShowingAll), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property ShowingAll() As String
        Get
            Return fShowingAll
        End Get
        Set(ByVal value As String)
            fShowingAll = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fShowingAll As String = cDefaultShowingAll

End Class

''' <summary>
''' Contains strings for custom filter operators.
''' </summary>
<Localizable(True)> Public NotInheritable Class iGUIStringsCustomFilterOperators
    Inherits Object

    ''' <summary>
    ''' Fourth class built the same way, with twelve operator texts, each starting from its own
    ''' constant.
    ''' </summary>
    Friend Sub New(ByVal afm As iGAutoFilterManager)
        fAFM = afm
    End Sub

    Private fAFM As iGAutoFilterManager

    ''' <summary>
    ''' In Windows Forms text, &amp; marks the next letter as the access key, and &amp;&amp; yields
    ''' a literal ampersand. Equals marks E. The twelve defaults mark twelve different letters (E,
    ''' D, S, O, N, T, C, A, G, R, L, H), so a translation that reuses a letter would put two
    ''' entries on one key.
    ''' </summary>
    Private Const cDefaultEquals As String = "&Equals"
    ''' <summary>
    ''' The 'Equals' condition.
    ''' </summary>
    <Description("The 'Equals' condition."), _
     DefaultValue(cDefaultEquals), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property Equals() As String
        Get
            Return fEquals
        End Get
        Set(ByVal value As String)
            fEquals = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fEquals As String = cDefaultEquals

    ''' <summary>
    ''' The D of DoesNotEqual is marked here, which is why the later negated texts place the marker
    ''' elsewhere.
    ''' </summary>
    Private Const cDefaultDoesNotEqual As String = "&Does not equal"
    ''' <summary>
    ''' The 'Does not equal' condition.
    ''' </summary>
    <Description("The 'Does not equal' condition."), _
     DefaultValue(cDefaultDoesNotEqual), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property DoesNotEqual() As String
        Get
            Return fDoesNotEqual
        End Get
        Set(ByVal value As String)
            fDoesNotEqual = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fDoesNotEqual As String = cDefaultDoesNotEqual

    Private Const cDefaultStartsWith As String = "&Starts with"
    ''' <summary>
    ''' The 'Starts with' condition.
    ''' </summary>
    <Description("The 'Starts with' condition."), _
     DefaultValue(cDefaultStartsWith), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property StartsWith() As String
        Get
            Return fStartsWith
        End Get
        Set(ByVal value As String)
            fStartsWith = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fStartsWith As String = cDefaultStartsWith

    ''' <summary>
    ''' The marker sits on o rather than the leading D, which DoesNotEqual already uses.
    ''' </summary>
    Private Const cDefaultDoesNotStartWith As String = "D&oes not start with"
    ''' <summary>
    ''' The 'Does not start with' condition.
    ''' </summary>
    <Description("The 'Does not start with' condition."), _
     DefaultValue(cDefaultDoesNotStartWith), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property DoesNotStartWith() As String
        Get
            Return fDoesNotStartWith
        End Get
        Set(ByVal value As String)
            fDoesNotStartWith = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fDoesNotStartWith As String = cDefaultDoesNotStartWith

    ''' <summary>
    ''' E is taken by Equals, so the marker is on n.
    ''' </summary>
    Private Const cDefaultEndsWith As String = "E&nds with"
    ''' <summary>
    ''' The 'Ends with' condition.
    ''' </summary>
    <Description("The 'Ends with' condition."), _
     DefaultValue(cDefaultEndsWith), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property EndsWith() As String
        Get
            Return fEndsWith
        End Get
        Set(ByVal value As String)
            fEndsWith = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fEndsWith As String = cDefaultEndsWith

    ''' <summary>
    ''' D, o and n are already used, so the marker is on t.
    ''' </summary>
    Private Const cDefaultDoesNotEndWith As String = "Does no&t end with"
    ''' <summary>
    ''' The 'Does not end with' condition.
    ''' </summary>
    <Description("The 'Does not end with' condition."), _
     DefaultValue(cDefaultDoesNotEndWith), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property DoesNotEndWith() As String
        Get
            Return fDoesNotEndWith
        End Get
        Set(ByVal value As String)
            fDoesNotEndWith = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fDoesNotEndWith As String = cDefaultDoesNotEndWith

    Private Const cDefaultContains As String = "&Contains"
    ''' <summary>
    ''' The 'Contains' condition.
    ''' </summary>
    <Description("The 'Contains' condition."), _
     DefaultValue(cDefaultContains), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property Contains() As String
        Get
            Return fContains
        End Get
        Set(ByVal value As String)
            fContains = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fContains As String = cDefaultContains

    ''' <summary>
    ''' C is taken by Contains, so the marker is on a.
    ''' </summary>
    Private Const cDefaultDoesNotContain As String = "Does not cont&ain"
    ''' <summary>
    ''' The 'Does not contain' condition.
    ''' </summary>
    <Description("The 'Does not contain' condition."), _
     DefaultValue(cDefaultDoesNotContain), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property DoesNotContain() As String
        Get
            Return fDoesNotContain
        End Get
        Set(ByVal value As String)
            fDoesNotContain = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fDoesNotContain As String = cDefaultDoesNotContain

    ''' <summary>
    ''' The comparison operators follow the same scheme. G and L mark the strict forms, and r and h
    ''' mark the or-equal forms.
    ''' </summary>
    Private Const cDefaultGreaterThan As String = "&Greater than"
    ''' <summary>
    ''' The 'Greater than' condition.
    ''' </summary>
    <Description("The 'Greater than' condition."), _
     DefaultValue(cDefaultGreaterThan), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property GreaterThan() As String
        Get
            Return fGreaterThan
        End Get
        Set(ByVal value As String)
            fGreaterThan = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fGreaterThan As String = cDefaultGreaterThan

    ''' <summary>
    ''' The marker is on r because G belongs to GreaterThan.
    ''' </summary>
    Private Const cDefaultGreaterThanOrEqualTo As String = "G&reater than or equal to"
    ''' <summary>
    ''' The 'Greater than or equal to' condition.
    ''' </summary>
    <Description("The 'Greater than or equal to' condition."), _
     DefaultValue(cDefaultGreaterThanOrEqualTo), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property GreaterThanOrEqualTo() As String
        Get
            Return fGreaterThanOrEqualTo
        End Get
        Set(ByVal value As String)
            fGreaterThanOrEqualTo = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fGreaterThanOrEqualTo As String = cDefaultGreaterThanOrEqualTo

    Private Const cDefaultLessThan As String = "&Less than"
    ''' <summary>
    ''' The 'Less than' condition.
    ''' </summary>
    <Description("The 'Less than' condition."), _
     DefaultValue(cDefaultLessThan), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property LessThan() As String
        Get
            Return fLessThan
        End Get
        Set(ByVal value As String)
            fLessThan = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    Private fLessThan As String = cDefaultLessThan

    ''' <summary>
    ''' The marker is on h because L belongs to LessThan.
    ''' </summary>
    Private Const cDefaultLessThanOrEqualTo As String = "Less t&han or equal to"
    ''' <summary>
    ''' The 'Less than or equal to' condition.
    ''' </summary>
    <Description("The 'Less than or equal to' condition."), _
     DefaultValue(cDefaultLessThanOrEqualTo), _
     RefreshProperties(RefreshProperties.Repaint), _
     Localizable(True)> Public Property LessThanOrEqualTo() As String
        Get
            Return fLessThanOrEqualTo
        End Get
        Set(ByVal value As String)
            fLessThanOrEqualTo = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
    ''' <summary>
    ''' Last of the twelve operator fields. Another operator text needs a constant, field and
    ''' property of the same shape, including the notification call in its setter.
    ''' </summary>
    Private fLessThanOrEqualTo As String = cDefaultLessThanOrEqualTo

End Class
#End Region  ' iGUIPart.
