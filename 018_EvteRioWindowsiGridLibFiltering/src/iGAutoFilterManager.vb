' Supplies the public helper types that sit around an autofilter manager for a grid, along with
' the internal constant tables it draws on. iGColAutoFilter is a handle for one column: it keeps
' only a manager reference and a column index and forwards every operation to the manager. The
' color and string holders store values for the designer and follow the ShouldSerializeX/ResetX
' naming pattern, so only values that differ from their defaults are written to generated code.
' Setters in the filter box holders report each change back to the manager through
' CheckApplyFilterBoxSettings with a settings category, while the filter button colors only store
' the new value. Every public holder here has a Friend constructor, so only code in this assembly
' can create one.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Imports EvteRio.Windows.iGridLib

''' <summary>
''' Represents the autofilter applied to a certain column.
''' </summary>
Public NotInheritable Class iGColAutoFilter
    ''' <summary>
    ''' Back reference to the manager that owns all filter state; this handle keeps no filter data
    ''' of its own, so every member reads through to the manager.
    ''' </summary>
    Private fAFM As iGAutoFilterManager
    ''' <summary>
    ''' Passed unchanged to every manager call; it is not range-checked here, so whether an
    ''' out-of-range index fails depends on the manager.
    ''' </summary>
    Private fColIndex As Integer

    ''' <summary>
    ''' Friend, so instances come only from inside the assembly, each one bound to a manager and a
    ''' column for its whole life.
    ''' </summary>
    Friend Sub New(ByVal afm As iGAutoFilterManager, ByVal colIndex As Integer)
        fAFM = afm
        fColIndex = colIndex
    End Sub

    ''' <summary>
    ''' Returns true when autofilter button is already created.
    ''' </summary>
    Public ReadOnly Property IsCreated() As Boolean
        Get
            ' Reports whether the manager has already built the filter button for this column; the
            ' handle itself can exist before that happens.
            Return fAFM.IsColAutoFilterCreated(fColIndex)
        End Get
    End Property

    ''' <summary>
    ''' Gets or sets filter for a column as string encoded with Base64Encoding
    ''' </summary>
    Public Property FilterAsBase64String() As String
        Get
            ' Reads through the manager's default indexed property, keyed by this column index.
            Return fAFM(fColIndex)
        End Get
        Set(ByVal value As String)
            ' Only stores the encoded filter; unlike Clear, the setter does not call ReapplyFilter
            ' itself.
            fAFM(fColIndex) = value
        End Set
    End Property

    ''' <summary>
    ''' Displays the filter box without need of clicking on target column autofilter button.
    ''' </summary>
    Public Sub ShowFilterBox()
        fAFM.ShowFilterBox(fColIndex)
    End Sub

    ''' <summary>
    ''' Clears the filter for target column.
    ''' </summary>
    Public Sub Clear()
        ' An empty string is stored as this column's filter before the grid is filtered again.
        fAFM(fColIndex) = String.Empty
        ' Must come after the clear; reapplying first would filter rows by the old criteria for
        ' this column.
        fAFM.ReapplyFilter()
    End Sub

    ''' <summary>
    ''' Returns the text that is displayed when mouse pointer hovers over the target column autofilter button.
    ''' </summary>
    Public Overrides Function ToString() As String
        ' The manager returns Nothing for a column with no criteria, and that case yields an empty
        ' tooltip.
        Dim crit As iGAutoFilterManager.iGFilterCriteria = fAFM.GetColFilterCriteria(fColIndex)
        If crit Is Nothing Then
            Return String.Empty
        Else
            ' The manager is passed in so the criteria object can build its text with it.
            Return crit.GetToolTipText(fAFM)
        End If
    End Function
End Class

''' <summary>
''' Main filter button and filter box button colors.
''' </summary>
Public NotInheritable Class iGFilterButtonColors
    ''' <summary>
    ''' These defaults are Shared fields rather than constants because Color values cannot be
    ''' declared Const; ShouldSerialize and Reset below both compare against or copy from them.
    ''' </summary>
    Private Shared cDefaultBackColor As Color = Color.GhostWhite
    Private Shared cDefaultBackColorHot As Color = Color.BlanchedAlmond
    Private Shared cDefaultForeColor As Color = Color.FromArgb(30, 30, 30)

    Friend Sub New()
    End Sub

#Region "Public Properties"

    ''' <summary>
    ''' Starts at the shared default, so a fresh instance reports nothing to serialize until a value
    ''' changes.
    ''' </summary>
    Private fBackColor As Color = cDefaultBackColor
    <Description("The basic color of the filter button background when the mouse pointer is not over it.")> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    Public Property BackColor() As Color
        Get
            Return fBackColor
        End Get
        Set(ByVal value As Color)
            ' Only stores the value; RefreshProperties.Repaint refreshes the property grid, and
            ' nothing here notifies the manager or repaints buttons.
            fBackColor = value
        End Set
    End Property

    ''' <summary>
    ''' Found by the Windows Forms designer through its name pattern, so it can stay Private; it
    ''' returns True only when the color differs from the default, which keeps default values out of
    ''' generated code.
    ''' </summary>
    Private Function ShouldSerializeBackColor() As Boolean
        Return fBackColor <> cDefaultBackColor
    End Function

    ''' <summary>
    ''' Called by the designer's Reset command; it copies the shared default back into the field.
    ''' </summary>
    Private Sub ResetBackColor()
        fBackColor = cDefaultBackColor
    End Sub

    ''' <summary>
    ''' Hot color, shown while the pointer is over the button or the filter box is open; it follows
    ''' the same default and serialization pattern as BackColor.
    ''' </summary>
    Private fBackColorHot As Color = cDefaultBackColorHot
    <Description("The basic color of the filter button background when the mouse pointer is over it or the filter box is opened.")> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    Public Property BackColorHot() As Color
        Get
            Return fBackColorHot
        End Get
        Set(ByVal value As Color)
            fBackColorHot = value
        End Set
    End Property

    ''' <summary>
    ''' True only when the hot color was changed from its default.
    ''' </summary>
    Private Function ShouldSerializeBackColorHot() As Boolean
        Return fBackColorHot <> cDefaultBackColorHot
    End Function

    Private Sub ResetBackColorHot()
        fBackColorHot = cDefaultBackColorHot
    End Sub

    ''' <summary>
    ''' Single color for the button's contents and border, with its own default of a dark gray.
    ''' </summary>
    Private fForeColor As Color = cDefaultForeColor
    <Description("The main color used to draw the filter button contents and its border.")> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    Public Property ForeColor() As Color
        Get
            Return fForeColor
        End Get
        Set(ByVal value As Color)
            fForeColor = value
        End Set
    End Property

    ''' <summary>
    ''' True only when the fore color differs from its default.
    ''' </summary>
    Private Function ShouldSerializeForeColor() As Boolean
        Return fForeColor <> cDefaultForeColor
    End Function

    Private Sub ResetForeColor()
        fForeColor = cDefaultForeColor
    End Sub

#End Region
End Class

''' <summary>
''' Filter box colors.
''' </summary>
Public NotInheritable Class iGFilterBoxColors
    ''' <summary>
    ''' Back reference so each setter can tell the manager that a filter box setting changed.
    ''' </summary>
    Private fAFM As iGAutoFilterManager
    ''' <summary>
    ''' The defaults come from SystemColors, so they follow the current Windows color scheme rather
    ''' than fixed values.
    ''' </summary>
    Private Shared cDefaultBackColor As Color = SystemColors.ControlLightLight
    Private Shared cDefaultForeColor As Color = SystemColors.ControlText
    Private Shared cDefaultItemBackColor As Color = SystemColors.Window
    Private Shared cDefaultItemForeColor As Color = SystemColors.WindowText
    Private Shared cDefaultSearchBoxWatermarkColor As Color = SystemColors.GrayText
    Private Shared cDefaultSelItemBackColor As Color = SystemColors.Highlight
    Private Shared cDefaultSelItemForeColor As Color = SystemColors.HighlightText
    Private Shared cDefaultSelItemBackColorNoFocus As Color = SystemColors.Control
    Private Shared cDefaultSelItemForeColorNoFocus As Color = SystemColors.WindowText

    Friend Sub New(ByVal afm As iGAutoFilterManager)
        fAFM = afm
    End Sub

#Region "Public Properties"

    ''' <summary>
    ''' Each color field below starts at its matching shared default and is compared against it by
    ''' its ShouldSerialize function.
    ''' </summary>
    Private fBackColor As Color = cDefaultBackColor
    <Description("The background color of the filter box.")> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    Public Property BackColor() As Color
        Get
            Return fBackColor
        End Get
        Set(ByVal value As Color)
            fBackColor = value
            ' Notifies the manager under the MainColors category; every plain color setter in this
            ' class uses the same category.
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.MainColors)
        End Set
    End Property

    Private Function ShouldSerializeBackColor() As Boolean
        Return fBackColor <> cDefaultBackColor
    End Function

    Private Sub ResetBackColor()
        ' Reset assigns the field directly, so it does not go through CheckApplyFilterBoxSettings
        ' the way the setter does; the same holds for each Reset in this class.
        fBackColor = cDefaultBackColor
    End Sub

    Private fForeColor As Color = cDefaultForeColor
    <Description("The foreground color of the filter box.")> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    Public Property ForeColor() As Color
        Get
            Return fForeColor
        End Get
        Set(ByVal value As Color)
            fForeColor = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.MainColors)
        End Set
    End Property

    Private Function ShouldSerializeForeColor() As Boolean
        Return fForeColor <> cDefaultForeColor
    End Function

    Private Sub ResetForeColor()
        fForeColor = cDefaultForeColor
    End Sub

    Private fItemBackColor As Color = cDefaultItemBackColor
    <Description("The background color of item text in the filter box.")> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    Public Property ItemBackColor() As Color
        Get
            Return fItemBackColor
        End Get
        Set(ByVal value As Color)
            fItemBackColor = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.MainColors)
        End Set
    End Property

    Private Function ShouldSerializeItemBackColor() As Boolean
        Return fItemBackColor <> cDefaultItemBackColor
    End Function

    Private Sub ResetItemBackColor()
        fItemBackColor = cDefaultItemBackColor
    End Sub

    Private fItemForeColor As Color = cDefaultItemForeColor
    <Description("The foreground color of item text in the filter box.")> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    Public Property ItemForeColor() As Color
        Get
            Return fItemForeColor
        End Get
        Set(ByVal value As Color)
            fItemForeColor = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.MainColors)
        End Set
    End Property

    Private Function ShouldSerializeItemForeColor() As Boolean
        Return fItemForeColor <> cDefaultItemForeColor
    End Function

    Private Sub ResetItemForeColor()
        fItemForeColor = cDefaultItemForeColor
    End Sub

    Private fSearchBoxWatermarkColor As Color = cDefaultSearchBoxWatermarkColor
    <Description("The foreground color of the watermark text in the filter box search box.")> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    Public Property SearchBoxWatermarkColor() As Color
        Get
            Return fSearchBoxWatermarkColor
        End Get
        Set(ByVal value As Color)
            fSearchBoxWatermarkColor = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.MainColors)
        End Set
    End Property

    Private Function ShouldSerializeSearchBoxWatermarkColor() As Boolean
        Return fSearchBoxWatermarkColor <> cDefaultSearchBoxWatermarkColor
    End Function

    Private Sub ResetSearchBoxWatermarkColor()
        fSearchBoxWatermarkColor = cDefaultSearchBoxWatermarkColor
    End Sub

    ''' <summary>
    ''' Selected item colors come in two pairs, one for when the control has input focus and one for
    ''' when it does not.
    ''' </summary>
    Private fSelItemBackColor As Color = cDefaultSelItemBackColor
    <Description("The background color of selected item text in the filter box in a control with input focus.")> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    Public Property SelItemBackColor() As Color
        Get
            Return fSelItemBackColor
        End Get
        Set(ByVal value As Color)
            fSelItemBackColor = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.MainColors)
        End Set
    End Property

    Private Function ShouldSerializeSelItemBackColor() As Boolean
        Return fSelItemBackColor <> cDefaultSelItemBackColor
    End Function

    Private Sub ResetSelItemBackColor()
        fSelItemBackColor = cDefaultSelItemBackColor
    End Sub

    Private fSelItemForeColor As Color = cDefaultSelItemForeColor
    <Description("The foreground color of selected item text in the filter box in a control with input focus.")> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    Public Property SelItemForeColor() As Color
        Get
            Return fSelItemForeColor
        End Get
        Set(ByVal value As Color)
            fSelItemForeColor = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.MainColors)
        End Set
    End Property

    Private Function ShouldSerializeSelItemForeColor() As Boolean
        Return fSelItemForeColor <> cDefaultSelItemForeColor
    End Function

    Private Sub ResetSelItemForeColor()
        fSelItemForeColor = cDefaultSelItemForeColor
    End Sub

    ''' <summary>
    ''' Defaults to the Control system color so a selection in an unfocused list looks muted next to
    ''' the Highlight color used with focus.
    ''' </summary>
    Private fSelItemBackColorNoFocus As Color = cDefaultSelItemBackColorNoFocus
    <Description("The background color of selected item text in the filter box in controls without input focus.")> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    Public Property SelItemBackColorNoFocus() As Color
        Get
            Return fSelItemBackColorNoFocus
        End Get
        Set(ByVal value As Color)
            fSelItemBackColorNoFocus = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.MainColors)
        End Set
    End Property

    Private Function ShouldSerializeSelItemBackColorNoFocus() As Boolean
        Return fSelItemBackColorNoFocus <> cDefaultSelItemBackColorNoFocus
    End Function

    Private Sub ResetSelItemBackColorNoFocus()
        fSelItemBackColorNoFocus = cDefaultSelItemBackColorNoFocus
    End Sub

    Private fSelItemForeColorNoFocus As Color = cDefaultSelItemForeColorNoFocus
    <Description("The foreground color of selected item text in the filter box in controls without input focus.")> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    Public Property SelItemForeColorNoFocus() As Color
        Get
            Return fSelItemForeColorNoFocus
        End Get
        Set(ByVal value As Color)
            fSelItemForeColorNoFocus = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.MainColors)
        End Set
    End Property

    Private Function ShouldSerializeSelItemForeColorNoFocus() As Boolean
        Return fSelItemForeColorNoFocus <> cDefaultSelItemForeColorNoFocus
    End Function

    Private Sub ResetSelItemForeColorNoFocus()
        fSelItemForeColorNoFocus = cDefaultSelItemForeColorNoFocus
    End Sub

    ''' <summary>
    ''' Has no default, so it stays Nothing until assigned; there is no ShouldSerialize or Reset
    ''' pair for it.
    ''' </summary>
    Private fToolStripColorTable As ProfessionalColorTable
    ''' <summary>
    ''' Hidden from the property grid, so it can only be set in code.
    ''' </summary>
    <Browsable(False)> _
    Public Property ToolStripColorTable() As ProfessionalColorTable
        Get
            Return fToolStripColorTable
        End Get
        Set(ByVal value As ProfessionalColorTable)
            fToolStripColorTable = value
            ' The renderer is rebuilt first and the ToolStripColors category is checked after it;
            ' the other setters in this class use the MainColors category instead.
            fAFM.RecreateToolStripRenderer()
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.ToolStripColors)
        End Set
    End Property

#End Region

End Class

#Region "Other Private Classes"
''' <summary>
''' Parameter constants for the manager; the value names the target grid's header filter row.
''' </summary>
Friend Class AFMParms
    Public Const TARGET_GRID_HEADER_FILTER_ROW As Integer = 0
End Class

''' <summary>
''' Category names used to group the manager's properties in the property grid.
''' </summary>
Friend Class PropertyCategories
    Public Const cGrid As String = "Grid"
    Public Const cAppearance As String = "Appearance"
    Public Const cBehavior As String = "Behavior"
    Public Const cFilterBoxStyle As String = "Filter Box Style"
    Public Const cUserInterface As String = "User Interface"
End Class

''' <summary>
''' Default property values; the font is Shared ReadOnly rather than Const because a Font object
''' cannot be a constant.
''' </summary>
Friend Class PropertyDefaults
    Public Const cReapplyFilterAfterEditing As Boolean = False
    Public Const cKeepAbsentCheckedItems As Boolean = True
    Public Const cProcessFrozenRows As Boolean = False
    Public Const cFilterBoxTitleBar As Boolean = True
    Public Const cShowInterfaceTips As Boolean = False
    ''' <summary>
    ''' Reads Control.DefaultFont once, when this class is first used.
    ''' </summary>
    Public Shared ReadOnly cFilterBoxFont As Font = Control.DefaultFont
End Class

''' <summary>
''' Description texts for the manager's properties, kept together so attributes can share them.
''' </summary>
Friend Class PropertyDescriptions
    Public Const cGrid As String = "Target grid."
    Public Const cReapplyFilterAfterEditing As String = "Filter is automatically applied after a cell has been edited."
    Public Const cKeepAbsentCheckedItems As String = "Items checked in a filter box earlier are always displayed even if the column doesn't contain them now."
    Public Const cProcessFrozenRows As String = "Frozen rows in target grid are processed by autofilter."
    Public Const cFilterBoxTitleBar As String = "The filter box has a title bar with caption and close button like a normal window."
    Public Const cUIStrings As String = "Standard strings used in the user interface."
    Public Const cFilterButtonColors As String = "The colors used to draw filter buttons."
    Public Const cFilterBoxColors As String = "The colors used to draw filter box."
    Public Const cShowInterfaceTips As String = "The tooltips for filter box controls should be displayed by default."
    Public Const cFilterBoxFont As String = "The font of the filter box."
End Class

''' <summary>
''' Category names for the manager's events in the property grid.
''' </summary>
Friend Class EventCategories
    Public Const cAction As String = "Action"
    Public Const cSetup As String = "Setup"
End Class

Friend Class EventDescriptions
    Public Const cFilterApplied As String = "Occurs when the target grid is filtered."
    Public Const cFilterBoxClosed As String = "Occurs when the filter box is closed."
    Public Const cCreateColFilterButton As String = "Occurs when AutoFilterManager is about to create the filter button for a column."
End Class

''' <summary>
''' Message text for exceptions thrown when an operation needs a target grid and none is set.
''' </summary>
Friend Class ExceptionMessages
    Public Const cAFMIsntAttachedToGrid As String = "The AutoFilterManager isn't attached to a grid."
End Class

''' <summary>
''' Element and attribute names for saved autofilter files: a root node with a signature attribute
''' and a version attribute, holding Column nodes that each carry an index attribute.
''' </summary>
Friend Class AFMXMLFile
    Public Const cRootNode As String = "AutoFilter"
    Public Const cSignatureAttributeName As String = "signature"
    Public Const cSignatureAttributeValue As String = "iGrid.NET.AutoFilter"
    Public Const cVersionAttributeName As String = "version"
    Public Const cVersionAttributeValue As String = "1.0"
    Public Const cColumnNode As String = "Column"
    Public Const cIndexAttributeName As String = "index"
End Class

Friend Class SpecialChars
    ''' <summary>
    ''' Built from character codes 13 and 10, a carriage return followed by a line feed; it is
    ''' Shared ReadOnly because a Const cannot be built from Convert calls.
    ''' </summary>
    Public Shared ReadOnly CRLF As String = Convert.ToChar(13) & Convert.ToChar(10)
End Class

''' <summary>
''' Event data for a completed filter pass; both counts are ReadOnly fields set once by the
''' constructor.
''' </summary>
Public Class iGFilterAppliedEventArgs
    Inherits EventArgs
    ''' <summary>
    ''' Number of rows hidden or kept by the pass is not shown here; this field carries whatever
    ''' count the caller supplies as the filtered figure.
    ''' </summary>
    Public ReadOnly FilteredRowCount As Integer
    Public ReadOnly ProcessedRowCount As Integer
    Public Sub New(ByVal filteredRowCount As Integer, ByVal processedRowCount As Integer)
        MyBase.New()
        Me.FilteredRowCount = filteredRowCount
        Me.ProcessedRowCount = processedRowCount
    End Sub
End Class

''' <summary>
''' Event data raised before a filter button is created for a column; ColIndex is fixed while
''' DoDefault is writable by handlers.
''' </summary>
Public Class iGCreateColAutoFilterEventArgs
    Inherits EventArgs
    Public ReadOnly ColIndex As Integer
    ' Flag to optionally enable/suppress default code creating the filter button
    Public DoDefault As Boolean

    Public Sub New(ByVal colIndex As Integer)
        MyBase.New()
        Me.ColIndex = colIndex
        ' Starts True, so if no handler changes it, default creation goes ahead.
        DoDefault = True
    End Sub
End Class
#End Region


''' <summary>
''' Root of the localizable interface text; it only groups six sub-holders, and each one keeps its
''' own strings.
''' </summary>
<Localizable(True)> _
Public NotInheritable Class iGUIStrings

#Region "Constructor"
    ''' <summary>
    ''' Every sub-holder gets the same manager so its setters can report string changes back to it.
    ''' </summary>
    Friend Sub New(ByVal afm As iGAutoFilterManager)

        fUIStringsCustomFilterOperators = New iGUIStringsCustomFilterOperators(afm)
        fUIStringsMainControlsTexts = New iGUIStringsMainControlsTexts(afm)
        fUIStringsItemList = New iGUIStringsItemList(afm)
        fUIStringsFilterToolTip = New iGUIStringsFilterToolTip(afm)
        fUIStringsMainControlsToolTips = New iGUIStringsMainControlsToolTips(afm)
        fUIStringsDialogs = New iGUIStringsDialogs(afm)
    End Sub

#End Region

#Region "Nested collections"

    Private fUIStringsCustomFilterOperators As iGUIStringsCustomFilterOperators
    ''' <summary>
    ''' The type converter is named by an assembly-qualified string, so this assembly needs no
    ''' compile-time reference to the design assembly; Content visibility makes the designer write
    ''' the sub-object's properties instead of assigning a new instance, which fits a ReadOnly
    ''' property.
    ''' </summary>
    <Description("All operators used to construct custom filter."), TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0")> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
    <Localizable(True)> _
    Public ReadOnly Property CustomFilterOperators() As iGUIStringsCustomFilterOperators
        Get
            ' Always returns the instance built in the constructor; the property has no setter, so
            ' callers change its strings rather than replace it.
            Return Me.fUIStringsCustomFilterOperators
        End Get
    End Property

    Private fUIStringsMainControlsTexts As iGUIStringsMainControlsTexts
    <Description("The strings used as the captions of the main filter box controls."), _
    TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0"), DesignerSerializationVisibility(DesignerSerializationVisibility.Content), _
    Localizable(True)> _
    Public ReadOnly Property MainControlsTexts() As iGUIStringsMainControlsTexts
        Get
            Return Me.fUIStringsMainControlsTexts
        End Get
    End Property

    Private fUIStringsItemList As iGUIStringsItemList
    <Description("The strings used in the item list."), _
    TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0"), DesignerSerializationVisibility(DesignerSerializationVisibility.Content), _
    Localizable(True)> _
    Public ReadOnly Property ItemList() As iGUIStringsItemList
        Get
            Return Me.fUIStringsItemList
        End Get
    End Property

    Private fUIStringsFilterToolTip As iGUIStringsFilterToolTip
    <Description("The strings used to construct filter tooltip text."), _
    TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0"), DesignerSerializationVisibility(DesignerSerializationVisibility.Content), _
    Localizable(True)> _
    Public ReadOnly Property FilterToolTip() As iGUIStringsFilterToolTip
        Get
            Return Me.fUIStringsFilterToolTip
        End Get
    End Property

    Private fUIStringsMainControlsToolTips As iGUIStringsMainControlsToolTips
    <Description("The strings used to build the tooltips for the main filter box controls."), _
    TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0"), DesignerSerializationVisibility(DesignerSerializationVisibility.Content), _
    Localizable(True)> _
    Public ReadOnly Property MainControlsToolTips() As iGUIStringsMainControlsToolTips
        Get
            Return Me.fUIStringsMainControlsToolTips
        End Get
    End Property

    Private fUIStringsDialogs As iGUIStringsDialogs
    <Description("The string used in the dialogs."), _
    TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0"), DesignerSerializationVisibility(DesignerSerializationVisibility.Content), _
    Localizable(True)> _
    Public ReadOnly Property Dialogs() As iGUIStringsDialogs
        Get
            Return Me.fUIStringsDialogs
        End Get
    End Property


    ''' <summary>
    ''' The serialize decision for the whole sub-object is handed to iGSerializeManager; the five
    ''' pairs below follow the same pattern, one per nested holder.
    ''' </summary>
    Private Function ShouldSerializeCustomFilterOperators() As Boolean
        Return iGInternalInfrastructure.iGSerializeManager.ShouldSerialize(Me.CustomFilterOperators)
    End Function

    ''' <summary>
    ''' Reset is handed to iGSerializeManager as well, acting on the existing sub-object rather than
    ''' replacing it.
    ''' </summary>
    Private Sub ResetCustomFilterOperators()
        iGInternalInfrastructure.iGSerializeManager.Reset(Me.CustomFilterOperators)
    End Sub

    Private Function ShouldSerializeMainControlsTexts() As Boolean
        Return iGInternalInfrastructure.iGSerializeManager.ShouldSerialize(Me.MainControlsTexts)
    End Function

    Private Sub ResetMainControlsTexts()
        iGInternalInfrastructure.iGSerializeManager.Reset(Me.MainControlsTexts)
    End Sub

    Private Function ShouldSerializeItemList() As Boolean
        Return iGInternalInfrastructure.iGSerializeManager.ShouldSerialize(Me.ItemList)
    End Function

    Private Sub ResetItemList()
        iGInternalInfrastructure.iGSerializeManager.Reset(Me.ItemList)
    End Sub

    Private Function ShouldSerializeFilterToolTip() As Boolean
        Return iGInternalInfrastructure.iGSerializeManager.ShouldSerialize(Me.FilterToolTip)
    End Function

    Private Sub ResetFilterToolTip()
        iGInternalInfrastructure.iGSerializeManager.Reset(Me.FilterToolTip)
    End Sub

    Private Function ShouldSerializeMainControlsToolTips() As Boolean
        Return iGInternalInfrastructure.iGSerializeManager.ShouldSerialize(Me.MainControlsToolTips)
    End Function

    Private Sub ResetMainControlsToolTips()
        iGInternalInfrastructure.iGSerializeManager.Reset(Me.MainControlsToolTips)
    End Sub

    Private Function ShouldSerializeDialogs() As Boolean
        Return iGInternalInfrastructure.iGSerializeManager.ShouldSerialize(Me.Dialogs)
    End Function

    Private Sub ResetDialogs()
        iGInternalInfrastructure.iGSerializeManager.Reset(Me.Dialogs)
    End Sub

#End Region

End Class

''' <summary>
''' Localizable strings for the open and save dialogs and message boxes, each paired with a default
''' constant.
''' </summary>
<Localizable(True)> _
Public NotInheritable Class iGUIStringsDialogs

#Region "Constructor"
    ''' <summary>
    ''' Stores the manager so each setter can report a change under the UIStrings category.
    ''' </summary>
    Friend Sub New(ByVal afm As iGAutoFilterManager)
        fAFM = afm
    End Sub

#End Region

#Region "Private Members and Default Values"
    Private fAFM As iGAutoFilterManager

    ''' <summary>
    ''' Uses the file dialog filter format of description and pattern pairs split by bars; this
    ''' default gives two entries, XML files with *.xml and all files with *.*.
    ''' </summary>
    Private Const cDefaultOpenSaveFileFilter As String = "AutoFilter XML File (*.xml)|*.xml|All Files (*.*)|*.*"
    ''' <summary>
    ''' Each field starts at its default constant, which matches the DefaultValue attribute on its
    ''' property.
    ''' </summary>
    Private fOpenSaveFileFilter As String = cDefaultOpenSaveFileFilter
    Private Const cDefaultAutoFilterFileLoadError As String = "Error loading autofilter file."
    Private fAutoFilterFileLoadError As String = cDefaultAutoFilterFileLoadError
    Private Const cDefaultMessageBoxCaption As String = "AutoFilter"
    Private fMessageBoxCaption As String = cDefaultMessageBoxCaption

#End Region

#Region "Public Properties"
    ''' <summary>
    ''' The DefaultValue attribute repeats the constant's text; if the two ever differ, the designer
    ''' will judge wrongly whether the property needs serializing.
    ''' </summary>
    <Description("The file filter string for the Open/Save filter dialog.")> _
    <DefaultValue("AutoFilter XML File (*.xml)|*.xml|All Files (*.*)|*.*")> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property OpenSaveFileFilter() As String
        Get
            Return fOpenSaveFileFilter
        End Get
        Set(ByVal value As String)
            fOpenSaveFileFilter = value
            ' Every string setter in this class reports under the UIStrings category so the
            ' manager can update text already shown.
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    <Description("The message displayed when loading autofilter file fails.")> _
    <DefaultValue("Error loading autofilter file.")> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property AutoFilterFileLoadError() As String
        Get
            Return fAutoFilterFileLoadError
        End Get
        Set(ByVal value As String)
            fAutoFilterFileLoadError = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property

    ''' <summary>
    ''' Caption shared by every message box shown; its DefaultValue must stay in step with
    ''' cDefaultMessageBoxCaption.
    ''' </summary>
    <Description("The caption for all displayed message boxes.")> _
    <DefaultValue("AutoFilter")> _
    <RefreshProperties(RefreshProperties.Repaint)> _
    <Localizable(True)> _
    Public Property MessageBoxCaption() As String
        Get
            Return fMessageBoxCaption
        End Get
        Set(ByVal value As String)
            fMessageBoxCaption = value
            fAFM.CheckApplyFilterBoxSettings(iGAutoFilterManager.FilterBoxSettings.UIStrings)
        End Set
    End Property
#End Region

End Class
