Imports EvteRio.Windows.iGridLib
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml
Imports System.Collections.Generic
Imports System.Text

<Description("AutoFilter add-in for iGrid.NET"), _
DefaultProperty("Grid"), _
DefaultEvent("FilterApplied"), _
ToolboxItem(True), _
ToolboxBitmap(GetType(iGAutoFilterManager), "ToolBoxIcon.bmp")> _
Partial Public Class iGAutoFilterManager
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Which group of filter box settings changed. CheckApplyFilterBoxSettings uses it to call the
    ''' matching Apply method on every existing box.
    ''' </summary>
    Friend Enum FilterBoxSettings
        ''' <summary>
        ''' Main colors for a filter box.
        ''' </summary>
        MainColors

        ''' <summary>
        ''' Colors for tool strips.
        ''' </summary>
        ToolStripColors

        ''' <summary>
        ''' Font and auto size settings for a filter box.
        ''' </summary>
        Font

        ''' <summary>
        ''' Standard strings displayed in the user interface.
        ''' </summary>
        UIStrings

        ''' <summary>
        ''' Title bar.
        ''' </summary>
        FilterBoxStyle
    End Enum

    ''' <summary>
    ''' The numeric values index the per-type arrays: Check is 0, Text 1, Number 2 and Date 3. Code
    ''' that handles check cells uses the literal 0 for the Check slot.
    ''' </summary>
    Private Enum iGAFMValueType
        ''' <summary>
        ''' For check boxes.
        ''' </summary>
        Check

        ''' <summary>
        ''' For text values.
        ''' </summary>
        Text

        ''' <summary>
        ''' For numeric values, including Byte and SByte.
        ''' </summary>
        Number

        ''' <summary>
        ''' Used for DateTime values.
        ''' </summary>
        [Date]
    End Enum

    ''' <summary>
    ''' Highest value-type index, 3 for the four members. It is used as the upper bound when
    ''' creating and looping over per-type dictionaries.
    ''' </summary>
    Private Shared cAFMValueTypesMax As Integer = [Enum].GetValues(GetType(iGAFMValueType)).Length - 1

    ''' <summary>
    ''' Operator values 0 to 11 index the image array and set the menu order. The constructor also
    ''' loads an image resource named after each member, so a new member needs a matching image.
    ''' </summary>
    Friend Enum iGCustomFilterOperator
        ''' <summary>
        ''' Equals
        ''' </summary>
        Equals

        ''' <summary>
        ''' Does not equal
        ''' </summary>
        DoesNotEqual

        ''' <summary>
        ''' Is greater than
        ''' </summary>
        GreaterThan

        ''' <summary>
        ''' Is greater than or equal to
        ''' </summary>
        GreaterThanOrEqualTo

        ''' <summary>
        ''' Is less than
        ''' </summary>
        LessThan

        ''' <summary>
        ''' Is less than or equal to
        ''' </summary>
        LessThanOrEqualTo

        ''' <summary>
        ''' Contains
        ''' </summary>
        Contains

        ''' <summary>
        ''' Does not contain
        ''' </summary>
        DoesNotContain

        ''' <summary>
        ''' Starts with
        ''' </summary>
        StartsWith

        ''' <summary>
        ''' Does not start with
        ''' </summary>
        DoesNotStartWith

        ''' <summary>
        ''' Ends with
        ''' </summary>
        EndsWith

        ''' <summary>
        ''' Does not end with
        ''' </summary>
        DoesNotEndWith
    End Enum

    Friend Enum iGRuleUnionOperator
        ''' <summary>
        ''' Boolean AND
        ''' </summary>
        [And]

        ''' <summary>
        ''' Boolean OR
        ''' </summary>
        [Or]
    End Enum

    ''' <summary>
    ''' The localized strings, created once in the constructor and returned by UIStrings.
    ''' </summary>
    Private fUIStrings As iGUIStrings
    ''' <summary>
    ''' Renderer shared by the tool strips of all boxes. It is rebuilt by RecreateToolStripRenderer
    ''' from the current tool strip colors.
    ''' </summary>
    Private fNoBorderToolStripRenderer As AFMNoBorderToolStripRenderer

    ''' <summary>
    ''' Maps an operator to its localized caption. An unlisted value yields a fixed placeholder.
    ''' Without the keyboard cue every "&amp;" is removed, so a caption such as "&amp;Equals"
    ''' becomes "Equals" for tooltips.
    ''' </summary>
    Private Function GetCustomFilterOpText(ByVal filterOp As iGCustomFilterOperator, ByVal keyboardCue As Boolean) As String
        Dim filterOpText As String = Nothing

        Select Case filterOp
            Case iGCustomFilterOperator.Equals
                filterOpText = UIStrings.CustomFilterOperators.Equals
            Case iGCustomFilterOperator.DoesNotEqual
                filterOpText = UIStrings.CustomFilterOperators.DoesNotEqual
            Case iGCustomFilterOperator.StartsWith
                filterOpText = UIStrings.CustomFilterOperators.StartsWith
            Case iGCustomFilterOperator.DoesNotStartWith
                filterOpText = UIStrings.CustomFilterOperators.DoesNotStartWith
            Case iGCustomFilterOperator.EndsWith
                filterOpText = UIStrings.CustomFilterOperators.EndsWith
            Case iGCustomFilterOperator.DoesNotEndWith
                filterOpText = UIStrings.CustomFilterOperators.DoesNotEndWith
            Case iGCustomFilterOperator.Contains
                filterOpText = UIStrings.CustomFilterOperators.Contains
            Case iGCustomFilterOperator.DoesNotContain
                filterOpText = UIStrings.CustomFilterOperators.DoesNotContain
            Case iGCustomFilterOperator.GreaterThan
                filterOpText = UIStrings.CustomFilterOperators.GreaterThan
            Case iGCustomFilterOperator.GreaterThanOrEqualTo
                filterOpText = UIStrings.CustomFilterOperators.GreaterThanOrEqualTo
            Case iGCustomFilterOperator.LessThan
                filterOpText = UIStrings.CustomFilterOperators.LessThan
            Case iGCustomFilterOperator.LessThanOrEqualTo
                filterOpText = UIStrings.CustomFilterOperators.LessThanOrEqualTo
            Case Else
                filterOpText = "#UNKNOWN OPERATOR#"
        End Select

        If Not keyboardCue Then
            filterOpText = filterOpText.Replace("&", String.Empty)
        End If

        Return filterOpText
    End Function

    ''' <summary>
    ''' Strings and colors are created before the renderer, because RecreateToolStripRenderer reads
    ''' the filter box colors.
    ''' </summary>
    Public Sub New()
        fUIStrings = New iGUIStrings(Me)
        fFilterButtonColors = New iGFilterButtonColors()
        fFilterBoxColors = New iGFilterBoxColors(Me)
        RecreateToolStripRenderer()
    End Sub

    ''' <summary>
    ''' A column's filter box is stored as the drop-down control of its first header row cell.
    ''' TryCast yields Nothing when the cell has no drop-down or a different one.
    ''' </summary>
    Private Function GetColDropDownFilterBox(ByVal colIndex As Integer) As iGDropDownFilterBox
        Return TryCast(fGrid.Header.Cells(0, colIndex).DropDownControl, iGDropDownFilterBox)
    End Function

    Private Sub SetColDropDownFilterBox(ByVal colIndex As Integer, ByRef dropDownFilterBox As iGDropDownFilterBox)
        fGrid.Header.Cells(0, colIndex).DropDownControl = dropDownFilterBox
    End Sub

    Friend Function IsColAutoFilterCreated(ByVal colIndex As Integer) As Boolean
        Return (GetColDropDownFilterBox(colIndex) IsNot Nothing)
    End Function

    ''' <summary>
    ''' Nothing means the column has no filter box. Callers treat that the same as no filter.
    ''' </summary>
    Friend Function GetColFilterCriteria(ByVal colIndex As Integer) As iGFilterCriteria
        Dim dropDownFilterBox As iGDropDownFilterBox = GetColDropDownFilterBox(colIndex)

        If dropDownFilterBox Is Nothing Then
            Return Nothing
        Else
            Return dropDownFilterBox.FilterCriteria
        End If
    End Function

    ''' <summary>
    ''' Columns without a filter box are silently left alone.
    ''' </summary>
    Private Sub SetColFilterCriteria(ByVal colIndex As Integer, ByVal filterCriteria As iGFilterCriteria)
        If GetColDropDownFilterBox(colIndex) IsNot Nothing Then GetColDropDownFilterBox(colIndex).FilterCriteria = filterCriteria
    End Sub

    ''' <summary>
    ''' Converts one column's criteria to and from text. Empty or missing criteria become an empty
    ''' string. Other criteria are binary-serialized and Base64-encoded. An empty string sets fresh,
    ''' empty criteria. Other text is decoded and deserialized through iGFilterCriteriaBinder, so
    ''' any type outside its list makes the set throw.
    ''' </summary>
    Default Friend Property ColFilterAsStringInternal(ByVal index As Integer) As String
        Get
            Dim filterCriteria As iGFilterCriteria = GetColFilterCriteria(index)

            If filterCriteria Is Nothing OrElse filterCriteria.IsEmpty Then
                Return String.Empty
            Else
                Dim ms As New System.IO.MemoryStream()
                Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
                bf.Serialize(ms, filterCriteria)
                Return System.Convert.ToBase64String(ms.GetBuffer())
            End If
        End Get
        Set(ByVal value As String)
            Dim filterCriteria As iGFilterCriteria

            If String.IsNullOrEmpty(value) Then
                filterCriteria = New iGFilterCriteria()
            Else
                Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
                bf.Binder = New iGFilterCriteriaBinder()
                Dim ms As New System.IO.MemoryStream(System.Convert.FromBase64String(value))
                filterCriteria = DirectCast(bf.Deserialize(ms), iGFilterCriteria)
            End If

            SetColFilterCriteria(index, filterCriteria)
        End Set
    End Property

    ''' <summary>
    ''' Gives the application a chance to refuse a filter button. The CreateColAutoFilter handler
    ''' may clear DoDefault, and the column then gets no box.
    ''' </summary>
    Private Sub SetupGridCol(ByVal colIndex As Integer)
        Dim e As New iGCreateColAutoFilterEventArgs(colIndex)
        OnCreateColAutoFilter(e)

        If e.DoDefault Then
            SetColDropDownFilterBox(colIndex, New iGDropDownFilterBox(fGrid, colIndex, Me))
        End If
    End Sub

    ''' <summary>
    ''' The box is disposed before the header reference is cleared, so no header keeps a disposed
    ''' control.
    ''' </summary>
    Private Sub CleanupGridCol(ByVal colIndex As Integer)
        Dim dropDownFilterBox As iGDropDownFilterBox = GetColDropDownFilterBox(colIndex)

        If dropDownFilterBox IsNot Nothing Then
            dropDownFilterBox.Dispose()
            SetColDropDownFilterBox(colIndex, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Creates boxes for the columns already in the grid, in one update. It then subscribes to grid
    ''' events so later columns, edits, button drawing and header tooltips are handled.
    ''' </summary>
    Private Sub Attach()
        With fGrid
            .BeginUpdate()

            For Each col As iGCol In .Cols
                SetupGridCol(col.Index)
            Next col

            .EndUpdate()
        End With

        AddHandler fGrid.ColsAdded, AddressOf Me.Grid_ColsAdded
        AddHandler fGrid.ColsRemoving, AddressOf Me.Grid_ColsRemoving
        AddHandler fGrid.AfterCommitEdit, AddressOf Me.Grid_AfterCommitEdit
        AddHandler fGrid.CustomDrawColHdrComboButton, AddressOf Me.Grid_CustomDrawColHdrComboButton
        AddHandler fGrid.RequestColHdrElemControlToolTipText, AddressOf Me.Grid_RequestColHdrElemControlToolTipText
    End Sub

    ''' <summary>
    ''' Reverses Attach. Events are unhooked, every box is disposed and every row is made visible
    ''' again, so the grid no longer shows any filtering.
    ''' </summary>
    Private Sub Detach()
        RemoveHandler fGrid.ColsAdded, AddressOf Me.Grid_ColsAdded
        RemoveHandler fGrid.ColsRemoving, AddressOf Me.Grid_ColsRemoving
        RemoveHandler fGrid.AfterCommitEdit, AddressOf Me.Grid_AfterCommitEdit
        RemoveHandler fGrid.CustomDrawColHdrComboButton, AddressOf Me.Grid_CustomDrawColHdrComboButton
        RemoveHandler fGrid.RequestColHdrElemControlToolTipText, AddressOf Me.Grid_RequestColHdrElemControlToolTipText
        fGrid.BeginUpdate()

        For Each col As iGCol In fGrid.Cols
            CleanupGridCol(col.Index)
        Next col

        For Each row As iGRow In fGrid.Rows
            row.Visible = True
        Next row

        fGrid.EndUpdate()
    End Sub

    ''' <summary>
    ''' Public members call this first and fail with this message when no grid is set.
    ''' </summary>
    Private Sub CheckAFMAttachedToGrid()
        If fGrid Is Nothing Then
            Throw New NullReferenceException("The AutoFilterManager isn't attached to a grid.")
        End If
    End Sub

    Friend Sub RecreateToolStripRenderer()
        fNoBorderToolStripRenderer = New AFMNoBorderToolStripRenderer(FilterBoxColors.ToolStripColorTable)
    End Sub

    ''' <summary>
    ''' Turns a check cell's value into the localized state text used as a filter key. A Boolean
    ''' gives checked or unchecked. Indeterminate on a cell without the three-state flag counts as
    ''' checked. Numbers: 0 is unchecked, 2 on a three-state cell is indeterminate, any other number
    ''' is checked. A value that cannot convert to Double is treated as checked, and Nothing
    ''' converts to 0, which is unchecked.
    ''' </summary>
    Private Function GetCheckBoxStatusStr(ByVal cell As iGCell) As String
        Dim checkBoxStatusStr As String = fUIStrings.ItemList.CheckBoxUnchecked

        If TypeOf cell.Value Is Boolean Then
            If CBool(cell.Value) Then
                checkBoxStatusStr = fUIStrings.ItemList.CheckBoxChecked
            Else
                checkBoxStatusStr = fUIStrings.ItemList.CheckBoxUnchecked
            End If
        ElseIf TypeOf cell.Value Is CheckState Then
            Dim cellCheckState As CheckState = DirectCast(cell.Value, CheckState)
            If (cellCheckState = CheckState.Indeterminate) AndAlso ((cell.EffectiveTypeFlags And iGCellTypeFlags.ThreeState) = 0) Then
                cellCheckState = CheckState.Checked
            End If

            Select Case cellCheckState
                Case CheckState.Checked
                    checkBoxStatusStr = fUIStrings.ItemList.CheckBoxChecked
                Case CheckState.Unchecked
                    checkBoxStatusStr = fUIStrings.ItemList.CheckBoxUnchecked
                Case CheckState.Indeterminate
                    checkBoxStatusStr = fUIStrings.ItemList.CheckBoxIndeterminate
            End Select
        Else
            Dim checkCount As Double = 0

            Try
                checkCount = Convert.ToDouble(cell.Value)

                If checkCount = 0 Then
                    checkBoxStatusStr = fUIStrings.ItemList.CheckBoxUnchecked
                ElseIf (checkCount = 2) AndAlso ((cell.EffectiveTypeFlags And iGCellTypeFlags.ThreeState) = iGCellTypeFlags.ThreeState) Then
                    checkBoxStatusStr = fUIStrings.ItemList.CheckBoxIndeterminate
                Else
                    checkBoxStatusStr = fUIStrings.ItemList.CheckBoxChecked
                End If
            Catch ex As Exception
                checkBoxStatusStr = fUIStrings.ItemList.CheckBoxChecked
            End Try
        End If

        Return checkBoxStatusStr
    End Function

    ''' <summary>
    ''' Integer and floating types, including Byte, SByte and Decimal, count as Number, and DateTime
    ''' as Date. Everything else, including Nothing, Boolean and strings, counts as Text.
    ''' </summary>
    Private Function GetCellValueAFMType(ByVal val As Object) As iGAFMValueType
        If (((TypeOf val Is Integer) OrElse (TypeOf val Is Long)) OrElse ((TypeOf val Is Single) OrElse (TypeOf val Is Double))) OrElse ((TypeOf val Is Byte) OrElse (TypeOf val Is SByte)) OrElse ((TypeOf val Is Short) OrElse (TypeOf val Is UShort)) OrElse ((TypeOf val Is UInteger) OrElse (TypeOf val Is ULong)) OrElse (TypeOf val Is Decimal) Then
            Return iGAFMValueType.Number
        ElseIf TypeOf val Is DateTime Then
            Return iGAFMValueType.Date
        Else
            Return iGAFMValueType.Text
        End If
    End Function

    ''' <summary>
    ''' Calls the matching Apply method on the box of every column. Title-bar style needs no call
    ''' because boxes read FilterBoxTitleBar each time they are shown.
    ''' </summary>
    Friend Sub CheckApplyFilterBoxSettings(ByVal settings As FilterBoxSettings)
        If fGrid IsNot Nothing Then
            For Each col As iGCol In fGrid.Cols
                Dim dropDownFilterBox As iGDropDownFilterBox = GetColDropDownFilterBox(col.Index)

                If dropDownFilterBox IsNot Nothing Then
                    Select Case settings
                        Case FilterBoxSettings.FilterBoxStyle
                            ' nothing
                        Case FilterBoxSettings.MainColors
                            dropDownFilterBox.ApplyMainColorSettings()
                        Case FilterBoxSettings.ToolStripColors
                            dropDownFilterBox.ApplyToolStripColorSettings()
                        Case FilterBoxSettings.Font
                            dropDownFilterBox.ApplyFontSettingsAndAutoSize()
                        Case FilterBoxSettings.UIStrings
                            dropDownFilterBox.ApplyUIStrings()
                        Case Else
                            ' nothing
                    End Select
                End If
            Next col
        End If
    End Sub

    ''' <summary>
    ''' Opening the header drop-down of row 0 shows that column's box through the grid's normal
    ''' path.
    ''' </summary>
    Friend Sub ShowFilterBox(ByVal colIndex As Integer)
        fGrid.RequestEditColHdr(0, colIndex)
    End Sub

#Region "Events"

    ''' <summary>
    ''' The event arguments carry the visible and processed row counts from the last filter run.
    ''' </summary>
    <Category("Action"), _
    Description("Occurs when the target grid is filtered.")> _
    Public Event FilterApplied As iGFilterAppliedEventHandler

    Protected Overridable Sub OnFilterApplied(ByVal e As iGFilterAppliedEventArgs)
        RaiseEvent FilterApplied(Me, e)
    End Sub

    ''' <summary>
    ''' Sends the current counts, so each caller must update them first.
    ''' </summary>
    Private Sub RaiseFilterAppliedEvent()
        Dim args As New iGFilterAppliedEventArgs(fFilteredRowCount, fProcessedRowCount)
        OnFilterApplied(args)
    End Sub

    <Category("Action"), _
    Description("Occurs when the filter box is closed.")> _
    Public Event FilterBoxClosed As EventHandler

    Protected Overridable Sub OnFilterBoxClosed(ByVal e As EventArgs)
        RaiseEvent FilterBoxClosed(Me, e)
    End Sub

    <Category("Setup"), _
    Description("Occurs when AutoFilterManager is about to create the filter button for a column.")> _
    Public Event CreateColAutoFilter As iGCreateColAutoFilterEventHandler

    Protected Overridable Sub OnCreateColAutoFilter(ByVal e As iGCreateColAutoFilterEventArgs)
        RaiseEvent CreateColAutoFilter(Me, e)
    End Sub

#End Region

#Region "Properties"

    ' as the Reset() methods aren't public, we have to check mostly if serialization is needed
    ' default values cannot be set for complex properties

    <Category("User Interface"), _
    Description("Standard strings used in the user interface."), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Content), _
    TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0"), _
    Localizable(True)> _
    Public ReadOnly Property UIStrings As iGUIStrings
        Get
            Return fUIStrings
        End Get
    End Property

    ''' <summary>
    ''' The designer finds ShouldSerialize and Reset methods by name. Serialization is decided by
    ''' comparing the strings with their defaults.
    ''' </summary>
    Private Function ShouldSerializeUIStrings() As Boolean
        Return iGInternalInfrastructure.iGSerializeManager.ShouldSerialize(UIStrings)
    End Function

    Private Sub ResetUIStrings()
        iGInternalInfrastructure.iGSerializeManager.Reset(UIStrings)
    End Sub

    Private fShowInterfaceTips As Boolean = False

    <Category("User Interface"), _
    Description("The tooltips for filter box controls should be displayed by default."), _
    DefaultValue(False)> _
    Public Property ShowInterfaceTips As Boolean
        Get
            Return fShowInterfaceTips
        End Get
        Set(ByVal value As Boolean)
            fShowInterfaceTips = value
        End Set
    End Property

    ''' <summary>
    ''' The attached grid. Filtering members require it to be set.
    ''' </summary>
    Private fGrid As iGrid

    <DefaultValue(GetType(iGrid), Nothing), _
    Category("Grid"), _
    Description("Target grid.")> _
    Public Property Grid As iGrid
        Get
            Return fGrid
        End Get
        Set(ByVal value As iGrid)
            ' Assigning the same grid does nothing. Otherwise the old grid is fully detached
            ' before the new one is attached, and Nothing just detaches.
            If fGrid IsNot value Then
                If fGrid IsNot Nothing Then
                    Detach()
                End If

                fGrid = value

                If fGrid IsNot Nothing Then
                    Attach()
                End If
            End If
        End Set
    End Property

    Private fFilterButtonColors As iGFilterButtonColors

    <Category("Appearance"), _
    Description("The colors used to draw filter buttons."), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Content), _
    TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0")> _
    Public ReadOnly Property FilterButtonColors As iGFilterButtonColors
        Get
            Return fFilterButtonColors
        End Get
    End Property

    Private Function ShouldSerializeFilterButtonColors() As Boolean
        Return iGInternalInfrastructure.iGSerializeManager.ShouldSerialize(FilterButtonColors)
    End Function

    Private Sub ResetFilterButtonColors()
        iGInternalInfrastructure.iGSerializeManager.Reset(FilterButtonColors)
    End Sub

    ''' <summary>
    ''' The default is a shared font instance. ShouldSerializeFilterBoxFont compares references, so
    ''' only a different instance is serialized.
    ''' </summary>
    Private fFilterBoxFont As Font = PropertyDefaults.cFilterBoxFont

    <Category("Appearance"), _
    Description("The font of the filter box.")> _
    Public Property FilterBoxFont As Font
        Get
            Return fFilterBoxFont
        End Get
        Set(ByVal value As Font)
            fFilterBoxFont = value
            ' A new font re-applies font and size to every existing box at once.
            CheckApplyFilterBoxSettings(FilterBoxSettings.Font)
        End Set
    End Property

    Private Function ShouldSerializeFilterBoxFont() As Boolean
        Return (fFilterBoxFont IsNot PropertyDefaults.cFilterBoxFont)
    End Function

    Private Sub ResetFilterBoxFont()
        fFilterBoxFont = PropertyDefaults.cFilterBoxFont
    End Sub

    Private fFilterBoxColors As iGFilterBoxColors

    <Category("Appearance"), _
    Description("The colors used to draw filter box."), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Content), _
    TypeConverter("EvteRio.Windows.iGridLib.Design.iGExpandableTypeConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0")> _
    Public ReadOnly Property FilterBoxColors As iGFilterBoxColors
        Get
            Return fFilterBoxColors
        End Get
    End Property

    Private Function ShouldSerializeFilterBoxColors() As Boolean
        Return iGInternalInfrastructure.iGSerializeManager.ShouldSerialize(FilterBoxColors)
    End Function

    Private Sub ResetFilterBoxColors()
        iGInternalInfrastructure.iGSerializeManager.Reset(FilterBoxColors)
    End Sub

    Private fReapplyFilterAfterEditing As Boolean = False

    <DefaultValue(False), _
    Category("Behavior"), _
    Description("Filter is automatically applied after a cell has been edited.")> _
    Public Property ReapplyFilterAfterEditing As Boolean
        Get
            Return fReapplyFilterAfterEditing
        End Get
        Set(ByVal value As Boolean)
            fReapplyFilterAfterEditing = value
        End Set
    End Property

    Private fKeepAbsentCheckedItems As Boolean = True

    <DefaultValue(True), _
    Category("Behavior"), _
    Description("Items checked in a filter box earlier are always displayed even if the column doesn't contain them now.")> _
    Public Property KeepAbsentCheckedItems As Boolean
        Get
            Return fKeepAbsentCheckedItems
        End Get
        Set(ByVal value As Boolean)
            fKeepAbsentCheckedItems = value
        End Set
    End Property

    Private fProcessFrozenRows As Boolean = False

    <DefaultValue(False), _
    Category("Behavior"), _
    Description("Frozen rows in target grid are processed by autofilter.")> _
    Public Property ProcessFrozenRows As Boolean
        Get
            Return fProcessFrozenRows
        End Get
        Set(ByVal value As Boolean)
            fProcessFrozenRows = value
        End Set
    End Property

    Private fFilterBoxTitleBar As Boolean = True

    <DefaultValue(True), _
    Category("Filter Box Style"), _
    Description("The filter box has a title bar with caption and close button like a normal window.")> _
    Public Property FilterBoxTitleBar As Boolean
        Get
            Return fFilterBoxTitleBar
        End Get
        Set(ByVal value As Boolean)
            fFilterBoxTitleBar = value
            CheckApplyFilterBoxSettings(FilterBoxSettings.FilterBoxStyle)
        End Set
    End Property

    ''' <summary>
    ''' -1 until the first filter run. Afterwards it holds how many processed rows stayed visible.
    ''' </summary>
    Private fFilteredRowCount As Integer = -1

    <Browsable(False)> _
    Public ReadOnly Property FilteredRowCount As Integer
        Get
            Return fFilteredRowCount
        End Get
    End Property

    ''' <summary>
    ''' Number of normal rows examined by the last full filter run or clear.
    ''' </summary>
    Private fProcessedRowCount As Integer = -1

    <Browsable(False)> _
    Public ReadOnly Property ProcessedRowCount As Integer
        Get
            Return fProcessedRowCount
        End Get
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Each call returns a new wrapper bound to the column index. It requires an attached grid.
    ''' </summary>
    Public Function ColAutoFilter(ByVal index As Integer) As iGColAutoFilter
        CheckAFMAttachedToGrid()
        Return New iGColAutoFilter(Me, index)
    End Function

    Public Function ColAutoFilter(ByVal key As String) As iGColAutoFilter
        CheckAFMAttachedToGrid()
        Return New iGColAutoFilter(Me, fGrid.Cols(key).Index)
    End Function

    Public Function ColAutoFilter(ByVal col As iGCol) As iGColAutoFilter
        CheckAFMAttachedToGrid()
        Return New iGColAutoFilter(Me, col.Index)
    End Function

    ''' <summary>
    ''' Runs a full filter pass. The counters are reset, and tree mode applies when the grid has a
    ''' tree column. After filtering, existing grouping is rebuilt so groups match the visible rows.
    ''' The event is raised after EndUpdate.
    ''' </summary>
    Public Sub ReapplyFilter()
        CheckAFMAttachedToGrid()
        fGrid.BeginUpdate()
        fFilteredRowCount = 0
        fProcessedRowCount = 0
        Dim treeFilterMode As Boolean = (fGrid.TreeCol IsNot Nothing)
        ApplyFilter(treeFilterMode)

        If (fGrid.GroupObject.Count > 0) Then
            fGrid.Group()
        End If

        fGrid.EndUpdate()
        RaiseFilterAppliedEvent()
    End Sub

    ''' <summary>
    ''' Walks rows from the bottom up and stops at the frozen area unless ProcessFrozenRows is on.
    ''' In tree mode a visible row shows all its descendants and arms exField, so the nearest rows
    ''' above at levels one, two and so on less are forced visible. For example, with A at level 0,
    ''' B at 1 and C at 2, where only C matches: C sets level 1, B is shown and level becomes 0,
    ''' then A is shown. Forced ancestors are not counted as filtered.
    ''' </summary>
    Private Sub ApplyFilter(ByVal treeFilterMode As Boolean)
        Dim exField As Boolean = False
        Dim level As Integer

        For ri As Integer = fGrid.Rows.Count - 1 To 0 Step -1
            If (Not fProcessFrozenRows) AndAlso (ri < fGrid.FrozenArea.RowCount) Then
                Exit For
            End If

            Dim r As iGRow = fGrid.Rows(ri)

            If r.Type = iGRowType.Normal Then
                InternalApplyFilterToRow(r)
                fProcessedRowCount += 1

                If r.Visible Then
                    fFilteredRowCount += 1

                    If treeFilterMode Then
                        Dim curLevel As Integer = r.Level
                        exField = True
                        level = curLevel - 1

                        ' Descendants lie below and were already evaluated, so a matching parent
                        ' overrides their hidden state. The scan stops at the first row not deeper
                        ' than the parent.
                        For rj As Integer = ri + 1 To fGrid.Rows.Count - 1
                            Dim t As iGRow = fGrid.Rows(rj)

                            If t.Level <= curLevel Then
                                Exit For
                            End If

                            t.Visible = True
                        Next rj
                    End If
                ElseIf treeFilterMode AndAlso (exField AndAlso (r.Level = level)) Then
                    r.Visible = True

                    If level > 0 Then
                        level -= 1
                    Else
                        exField = False
                    End If
                End If
            End If
        Next ri
    End Sub

    ''' <summary>
    ''' The index and key overloads resolve the row and use the row version.
    ''' </summary>
    Public Sub ReapplyFilterToRow(ByVal index As Integer)
        CheckAFMAttachedToGrid()
        ReapplyFilterToRow(fGrid.Rows(index))
    End Sub

    Public Sub ReapplyFilterToRow(ByVal key As String)
        CheckAFMAttachedToGrid()
        ReapplyFilterToRow(fGrid.Rows(key))
    End Sub

    ''' <summary>
    ''' Updates the visible count by the change in this row's visibility alone. The processed count
    ''' is unchanged.
    ''' </summary>
    Public Sub ReapplyFilterToRow(ByVal row As iGRow)
        CheckAFMAttachedToGrid()
        Dim beforeVisible As Boolean = row.Visible
        InternalApplyFilterToRow(row)
        If beforeVisible AndAlso Not row.Visible Then
            fFilteredRowCount -= 1
        ElseIf Not beforeVisible AndAlso row.Visible Then
            fFilteredRowCount += 1
        End If
        RaiseFilterAppliedEvent()
    End Sub

    ''' <summary>
    ''' A row is shown unless some column with non-empty criteria rejects its cell. Checking stops
    ''' at the first rejection.
    ''' </summary>
    Private Sub InternalApplyFilterToRow(ByVal row As iGRow)
        Dim rowVisible As Boolean = True

        For Each col As iGCol In fGrid.Cols
            Dim filterCriteria As iGFilterCriteria = GetColFilterCriteria(col.Index)

            If (filterCriteria IsNot Nothing) AndAlso (Not filterCriteria.IsEmpty) AndAlso (Not DoesCellMeetFilter(row.Index, col.Index, filterCriteria)) Then
                rowVisible = False
                Exit For
            End If
        Next

        row.Visible = rowVisible
    End Sub

    ''' <summary>
    ''' For text cells, a value selected in the list accepts the cell. Otherwise the custom
    ''' conditions decide, combined with And or Or. With neither, the cell is rejected, so list
    ''' selection and conditions act as alternatives. Check cells match only on the state text in
    ''' slot 0. Other cell types are rejected.
    ''' </summary>
    Private Function DoesCellMeetFilter(ByVal rowIndex As Integer, ByVal colIndex As Integer, ByVal filterCriteria As iGFilterCriteria) As Boolean
        Dim acceptCell As Boolean
        Dim cell As iGCell = fGrid.Cells(rowIndex, colIndex)

        Select Case cell.EffectiveType
            Case iGCellType.Text
                ' The key is the cell's display text, looked up in the dictionary of the cell
                ' value's type. For example, a number cell showing "12" is looked up in the Number
                ' dictionary.
                If filterCriteria.SelectedItems(GetCellValueAFMType(cell.Value)).ContainsKey(cell.Text) Then
                    acceptCell = True
                ElseIf filterCriteria.CustomFilterConditions.Count > 0 Then
                    Dim totalResult As Boolean

                    Select Case filterCriteria.CustomFilterOperator
                        Case iGRuleUnionOperator.And
                            totalResult = True

                            For Each condition As iGCustomFilterCondition In filterCriteria.CustomFilterConditions
                                If Not CheckCustomFilterForCell(cell, condition) Then
                                    totalResult = False
                                    Exit For
                                End If
                            Next
                        Case iGRuleUnionOperator.Or
                            totalResult = False

                            For Each condition As iGCustomFilterCondition In filterCriteria.CustomFilterConditions
                                If CheckCustomFilterForCell(cell, condition) Then
                                    totalResult = True
                                    Exit For
                                End If
                            Next
                    End Select

                    If totalResult Then
                        acceptCell = True
                    Else
                        acceptCell = False
                    End If
                Else
                    acceptCell = False
                End If
            Case iGCellType.Check
                acceptCell = filterCriteria.SelectedItems(0).ContainsKey(GetCheckBoxStatusStr(cell))
        End Select

        Return acceptCell
    End Function

    ''' <summary>
    ''' Text operators compare the displayed text with the parameter, ignoring case under the
    ''' current culture. Equality on date cells compares dates only when the parameter parsed as a
    ''' date and otherwise fails. Other cells compare text ignoring case. Ordering operators hand
    ''' one comparison per value kind to CheckGreaterOrLessCondition.
    ''' </summary>
    Private Function CheckCustomFilterForCell(ByVal cell As iGCell, ByVal condition As iGCustomFilterCondition) As Boolean
        Select Case condition.FilterOp
            Case iGCustomFilterOperator.Contains
                Return (cell.Text.IndexOf(condition.FilterParm, StringComparison.CurrentCultureIgnoreCase) <> -1)
            Case iGCustomFilterOperator.DoesNotContain
                Return (cell.Text.IndexOf(condition.FilterParm, StringComparison.CurrentCultureIgnoreCase) = -1)
            Case iGCustomFilterOperator.StartsWith
                Return (cell.Text.StartsWith(condition.FilterParm, StringComparison.CurrentCultureIgnoreCase))
            Case iGCustomFilterOperator.DoesNotStartWith
                Return (Not cell.Text.StartsWith(condition.FilterParm, StringComparison.CurrentCultureIgnoreCase))
            Case iGCustomFilterOperator.EndsWith
                Return (cell.Text.EndsWith(condition.FilterParm, StringComparison.CurrentCultureIgnoreCase))
            Case iGCustomFilterOperator.DoesNotEndWith
                Return (Not cell.Text.EndsWith(condition.FilterParm, StringComparison.CurrentCultureIgnoreCase))
            Case iGCustomFilterOperator.Equals
                If GetCellValueAFMType(cell.Value) = iGAFMValueType.Date Then
                    If condition.FilterParmAsDate.HasValue Then
                        Return DateTime.Compare(CDate(cell.Value), condition.FilterParmAsDate.Value) = 0
                    Else
                        Return False
                    End If
                Else
                    Return (String.Compare(cell.Text, condition.FilterParm, True) = 0)
                End If
            Case iGCustomFilterOperator.DoesNotEqual
                If GetCellValueAFMType(cell.Value) = iGAFMValueType.Date Then
                    If condition.FilterParmAsDate.HasValue Then
                        Return DateTime.Compare(CDate(cell.Value), condition.FilterParmAsDate.Value) <> 0
                    Else
                        Return False
                    End If
                Else
                    Return (String.Compare(cell.Text, condition.FilterParm, True) <> 0)
                End If
            Case iGCustomFilterOperator.GreaterThan
                Return CheckGreaterOrLessCondition(cell, condition,
                    Function(arg1, arg2) (arg1 > arg2),
                    Function(arg1, arg2) (Decimal.Compare(arg1, arg2) > 0),
                    Function(arg1, arg2) (arg1 > arg2),
                    Function(arg1, arg2) (arg1 > arg2),
                    Function(arg1, arg2) (DateTime.Compare(arg1, arg2) > 0),
                    Function(arg1, arg2) (String.Compare(arg1, arg2, True) > 0))
            Case iGCustomFilterOperator.GreaterThanOrEqualTo
                Return CheckGreaterOrLessCondition(cell, condition,
                    Function(arg1, arg2) (arg1 >= arg2),
                    Function(arg1, arg2) (Decimal.Compare(arg1, arg2) >= 0),
                    Function(arg1, arg2) (arg1 >= arg2),
                    Function(arg1, arg2) (arg1 >= arg2),
                    Function(arg1, arg2) (DateTime.Compare(arg1, arg2) >= 0),
                    Function(arg1, arg2) (String.Compare(arg1, arg2, True) >= 0))
            Case iGCustomFilterOperator.LessThan
                Return CheckGreaterOrLessCondition(cell, condition,
                    Function(arg1, arg2) (arg1 < arg2),
                    Function(arg1, arg2) (Decimal.Compare(arg1, arg2) < 0),
                    Function(arg1, arg2) (arg1 < arg2),
                    Function(arg1, arg2) (arg1 < arg2),
                    Function(arg1, arg2) (DateTime.Compare(arg1, arg2) < 0),
                    Function(arg1, arg2) (String.Compare(arg1, arg2, True) < 0))
            Case iGCustomFilterOperator.LessThanOrEqualTo
                Return CheckGreaterOrLessCondition(cell, condition,
                    Function(arg1, arg2) (arg1 <= arg2),
                    Function(arg1, arg2) (Decimal.Compare(arg1, arg2) <= 0),
                    Function(arg1, arg2) (arg1 <= arg2),
                    Function(arg1, arg2) (arg1 <= arg2),
                    Function(arg1, arg2) (DateTime.Compare(arg1, arg2) <= 0),
                    Function(arg1, arg2) (String.Compare(arg1, arg2, True) <= 0))
        End Select

        Return False
    End Function

    ''' <summary>
    ''' One comparison signature per parameter form, so each ordering operator can supply typed
    ''' lambdas.
    ''' </summary>
    Private Delegate Function CompareLong(ByVal arg1 As Long, ByVal arg2 As Long) As Boolean
    Private Delegate Function CompareDecimal(ByVal arg1 As Decimal, ByVal arg2 As Decimal) As Boolean
    Private Delegate Function CompareSingle(ByVal arg1 As Single, ByVal arg2 As Single) As Boolean
    Private Delegate Function CompareDouble(ByVal arg1 As Double, ByVal arg2 As Double) As Boolean
    Private Delegate Function CompareDate(ByVal arg1 As Date, ByVal arg2 As Date) As Boolean
    Private Delegate Function CompareString(ByVal arg1 As String, ByVal arg2 As String) As Boolean

    ''' <summary>
    ''' Chooses the comparison from the runtime type of the cell value. Integral types up to
    ''' UInteger compare as Long. Decimal and ULong compare as Decimal. Single, Double and DateTime
    ''' use their own forms, and anything else compares display text. A missing parsed parameter
    ''' fails the test. For example, an Integer 7 with parameter "5" under GreaterThan gives 7 &gt;
    ''' 5, True. With "abc" it gives False.
    ''' </summary>
    Private Function CheckGreaterOrLessCondition(ByVal cell As iGCell, ByVal condition As iGCustomFilterCondition, _
        ByVal funcCompLong As CompareLong, ByVal funcCompDecimal As CompareDecimal, ByVal funcCompSingle As CompareSingle, _
        ByVal funcCompDouble As CompareDouble, ByVal funcCompDate As CompareDate, ByVal funcCompString As CompareString) As Boolean

        Dim cellValue As Object = cell.Value

        If (TypeOf cellValue Is Integer) OrElse (TypeOf cellValue Is Long) OrElse (TypeOf cellValue Is Byte) OrElse _
        (TypeOf cellValue Is SByte) OrElse (TypeOf cellValue Is Short) OrElse (TypeOf cellValue Is UShort) OrElse _
        (TypeOf cellValue Is UInteger) Then
            If condition.FilterParmAsLong.HasValue Then
                Return funcCompLong.Invoke(CLng(cellValue), condition.FilterParmAsLong.Value)
            Else
                Return False
            End If
        ElseIf (TypeOf cellValue Is Decimal) OrElse (TypeOf cellValue Is ULong) Then
            If condition.FilterParmAsDecimal.HasValue Then
                Return funcCompDecimal.Invoke(CDec(cellValue), condition.FilterParmAsDecimal.Value)
            Else
                Return False
            End If
        ElseIf TypeOf cellValue Is Single Then
            If condition.FilterParmAsSingle.HasValue Then
                Return funcCompSingle.Invoke(CSng(cellValue), condition.FilterParmAsSingle.Value)
            Else
                Return False
            End If
        ElseIf TypeOf cellValue Is Double Then
            If condition.FilterParmAsDouble.HasValue Then
                Return funcCompDouble.Invoke(CDbl(cellValue), condition.FilterParmAsDouble.Value)
            Else
                Return False
            End If
        ElseIf TypeOf cellValue Is DateTime Then
            If condition.FilterParmAsDate.HasValue Then
                Return funcCompDate.Invoke(CDate(cellValue), condition.FilterParmAsDate.Value)
            Else
                Return False
            End If
        Else
            Return funcCompString.Invoke(cell.Text, condition.FilterParm)
        End If

    End Function

    ''' <summary>
    ''' Puts empty criteria on every column and shows all normal rows from the bottom up to the
    ''' frozen boundary, as ApplyFilter does. The visible count then equals the processed count.
    ''' Grouping is refreshed and the event raised, as in ReapplyFilter.
    ''' </summary>
    Public Sub ClearFilter()
        CheckAFMAttachedToGrid()
        fGrid.BeginUpdate()

        For Each col As iGCol In fGrid.Cols
            SetColFilterCriteria(col.Index, New iGFilterCriteria())
        Next

        fProcessedRowCount = 0

        For ri As Integer = fGrid.Rows.Count - 1 To 0 Step -1
            If (Not fProcessFrozenRows) AndAlso (ri < fGrid.FrozenArea.RowCount) Then
                Exit For
            End If

            Dim row As iGRow = fGrid.Rows(ri)
            If row.Type = iGRowType.Normal Then
                row.Visible = True
                fProcessedRowCount += 1
            End If
        Next ri

        fFilteredRowCount = fProcessedRowCount

        If fGrid.GroupObject.Count > 0 Then
            fGrid.Group()
        End If

        fGrid.EndUpdate()
        RaiseFilterAppliedEvent()
    End Sub

    ''' <summary>
    ''' Named presets in memory. Each holds one filter string per column, in column order.
    ''' </summary>
    Private fSavedFilters As New Hashtable()

    ''' <summary>
    ''' Saving under an existing name replaces the earlier preset.
    ''' </summary>
    Public Sub SaveFilterToMemory(ByVal presetName As String)
        CheckAFMAttachedToGrid()
        Dim presetItem As New List(Of String)

        For Each col As iGCol In fGrid.Cols
            presetItem.Add(Me.ColFilterAsStringInternal(col.Index))
        Next col

        fSavedFilters(presetName) = presetItem
    End Sub

    ''' <summary>
    ''' An unknown name throws. Columns beyond those saved are cleared. For example, a preset saved
    ''' with 3 columns restored into 5 leaves columns 3 and 4 unfiltered. The filter is then
    ''' reapplied.
    ''' </summary>
    Public Sub RestoreFilterFromMemory(ByVal presetName As String)
        CheckAFMAttachedToGrid()
        Dim savedFilters As List(Of String) = DirectCast(fSavedFilters(presetName), List(Of String))

        If savedFilters Is Nothing Then
            Throw New ArgumentException("No filter has been saved under this name.", "presetName")
        End If

        For Each col As iGCol In fGrid.Cols
            Me.ColFilterAsStringInternal(col.Index) = If(col.Index < savedFilters.Count, savedFilters(col.Index), String.Empty)
        Next col

        ReapplyFilter()
    End Sub

    ''' <summary>
    ''' Writes an indented UTF-8 document with an AutoFilter root carrying signature and version
    ''' attributes. One Column element per column holds its index attribute and its Base64 filter
    ''' string, empty when unfiltered.
    ''' </summary>
    Public Sub SaveFilterToFile(ByVal fileName As String)
        CheckAFMAttachedToGrid()
        Dim xmlFile As New XmlTextWriter(fileName, System.Text.Encoding.UTF8)
        xmlFile.WriteStartDocument(True)
        xmlFile.Formatting = Formatting.Indented
        xmlFile.Indentation = 2
        xmlFile.WriteStartElement("AutoFilter")
        xmlFile.WriteAttributeString("signature", "iGrid.NET.AutoFilter")
        xmlFile.WriteAttributeString("version", "1.0")

        For Each col As iGCol In fGrid.Cols
            xmlFile.WriteStartElement("Column")
            xmlFile.WriteAttributeString("index", col.Index.ToString)
            xmlFile.WriteString(Me.ColFilterAsStringInternal(col.Index))
            xmlFile.WriteEndElement()
        Next col

        xmlFile.WriteEndDocument()
        xmlFile.Close()
    End Sub

    ''' <summary>
    ''' Reads the file without resolving external resources and applies each Column element's filter
    ''' to the column named by its index attribute. Any failure shows an error box instead of
    ''' throwing. Columns set before the failure keep their new criteria, and the filter is not
    ''' reapplied in that case.
    ''' </summary>
    Public Sub RestoreFilterFromFile(ByVal fileName As String)
        CheckAFMAttachedToGrid()

        Try
            Dim xmlFile As New XmlDocument()
            xmlFile.XmlResolver = Nothing
            Using fileStream As New FileStream(fileName, FileMode.Open, FileAccess.Read)
                xmlFile.Load(fileStream)
            End Using

            Dim xmlItems As XmlNodeList = xmlFile.GetElementsByTagName("Column")

            For Each fCriteria As XmlNode In xmlItems
                Dim attrib As Integer = XmlConvert.ToInt32(fCriteria.Attributes("index").InnerText)
                Me.ColFilterAsStringInternal(attrib) = fCriteria.InnerText
            Next fCriteria

            ReapplyFilter()
        Catch ex As Exception
            MessageBox.Show(UIStrings.Dialogs.AutoFilterFileLoadError & SpecialChars.CRLF & _
            SpecialChars.CRLF & ex.Message, UIStrings.Dialogs.MessageBoxCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Grid event handlers"

    ''' <summary>
    ''' The added and removed ranges come from the event arguments, so boxes are created or disposed
    ''' only for those columns.
    ''' </summary>
    Private Sub Grid_ColsAdded(ByVal sender As Object, ByVal e As iGColSetChangeEventArgs)
        For ci As Integer = e.ColIndex To e.ColIndex + e.ColCount - 1
            SetupGridCol(ci)
        Next
    End Sub

    Private Sub Grid_ColsRemoving(ByVal sender As Object, ByVal e As iGColSetChangeEventArgs)
        For ci As Integer = e.ColIndex To e.ColIndex + e.ColCount - 1
            CleanupGridCol(ci)
        Next
    End Sub

    ''' <summary>
    ''' When enabled, only the edited current row is filtered again, and the counts are adjusted for
    ''' that row.
    ''' </summary>
    Private Sub Grid_AfterCommitEdit(ByVal sender As Object, ByVal e As iGAfterCommitEditEventArgs)
        If Me.fReapplyFilterAfterEditing Then
            Me.ReapplyFilterToRow(fGrid.CurRow)
        End If
    End Sub

    ''' <summary>
    ''' The header filter button's tooltip describes the column's criteria, for columns that have a
    ''' filter box.
    ''' </summary>
    Private Sub Grid_RequestColHdrElemControlToolTipText(ByVal sender As Object, ByVal e As iGRequestElemControlToolTipTextEventArgs)
        If e.RowIndex = 0 AndAlso Me.GetColFilterCriteria(e.ColIndex) IsNot Nothing Then
            e.Text = Me.GetColFilterCriteria(e.ColIndex).GetToolTipText(Me)
        End If
    End Sub

    ''' <summary>
    ''' Draws the filter button for columns with a box, replacing the default combo button. It
    ''' paints a vertical gradient background, a small down triangle and, when the column is
    ''' filtered, a check-like mark with the triangle moved down-left. A frame follows. The
    ''' smoothing mode and clip are saved and restored around the drawing.
    ''' </summary>
    Private Sub Grid_CustomDrawColHdrComboButton(ByVal sender As Object, ByVal e As iGCustomDrawComboButtonEventArgs)
        If e.RowIndex > 0 Then
            Return
        End If

        If GetColFilterCriteria(e.ColIndex) Is Nothing Then
            Return
        End If

        e.DoDefault = False
        Dim bounds As Rectangle = e.Bounds
        If bounds.Width <= 0 OrElse bounds.Height <= 0 Then
            Return
        End If

        Dim filterCriteria As iGFilterCriteria = GetColFilterCriteria(e.ColIndex)
        Dim foreColor As Color = fFilterButtonColors.ForeColor
        Dim foreColorLight As Color = LighterColor(foreColor)
        Dim backColor As Color
        Dim smOld As System.Drawing.Drawing2D.SmoothingMode = e.Graphics.SmoothingMode
        e.Graphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default
        Dim clipOld As Region = e.Graphics.Clip
        e.Graphics.SetClip(bounds, Drawing2D.CombineMode.Intersect)

        If (e.State = iGControlState.Hot) OrElse (e.State = (iGControlState.Hot Or iGControlState.Pressed)) Then
            backColor = fFilterButtonColors.BackColorHot
        Else
            backColor = fFilterButtonColors.BackColor
        End If

        Dim backColorLight As Color = LighterColor(backColor)
        Dim p As Point, sideW As Integer, coordMost As Point, coordLeast As Point

        Using backGradBrush As New System.Drawing.Drawing2D.LinearGradientBrush(bounds, backColor, backColorLight, Drawing2D.LinearGradientMode.Vertical)
            ' background
            e.Graphics.FillRectangle(backGradBrush, bounds)
        End Using

        ' triangle
        p = New Point(bounds.X + bounds.Width \ 2, bounds.Y + bounds.Height \ 2 + 3)
        ' The triangle apex sits 3 pixels below the center. With side 3, the top corners are at
        ' (p.X − 3, p.Y − 4) and (p.X + 4, p.Y − 4). For example, 16 × 16 bounds at the origin
        ' give an apex of (8, 11) and corners (5, 7) and (12, 7).
        sideW = 3

        ' the arrow must be shifted a bit to balance the check mark
        If Not filterCriteria.IsEmpty Then
            ' For a filtered column the triangle shrinks to side 2 and moves 3 left and 3 down. In
            ' the 16 × 16 example the apex becomes (5, 14) with corners (3, 11) and (8, 11).
            sideW = 2
            p.Offset(-3, 3)
        End If

        coordMost = New Point(p.X - sideW, p.Y - (sideW + 1))
        coordLeast = New Point(p.X + (sideW + 1), coordMost.Y)

        Using triangleBrush As New Drawing2D.LinearGradientBrush(coordMost, New Point(coordLeast.X, p.Y), foreColorLight, foreColor)
            Dim triangle(2) As Point
            triangle(0) = coordMost
            triangle(1) = p
            triangle(2) = coordLeast
            e.Graphics.FillPolygon(triangleBrush, triangle, System.Drawing.Drawing2D.FillMode.Winding)
        End Using

        If Not filterCriteria.IsEmpty Then
            ' check mark
            Dim pm As Point = New Point(bounds.X + bounds.Width \ 2 - 2, bounds.Y + bounds.Height \ 2 - 3)
            ' The six-point mark starts 2 left and 3 above the center. For 16 × 16 bounds the
            ' points are (6, 5), (15, 5), (12, 8), (12, 13), (9, 13) and (9, 8).
            Dim bra As New Point(pm.X + 9, pm.Y)
            Dim brb As Point = New Point(bra.X - 3, bra.Y + 3)
            Dim brc As Point = New Point(brb.X, brb.Y + 5)
            Dim brd As Point = New Point(brc.X - 3, brc.Y)
            Dim bre As Point = New Point(brd.X, brd.Y - 5)

            coordMost = pm
            coordLeast = bra

            Using checkBrush As New Drawing2D.LinearGradientBrush(coordMost, New Point(coordLeast.X, brc.Y), foreColorLight, foreColor)
                Dim check(5) As Point
                check(0) = pm
                check(1) = bra
                check(2) = brb
                check(3) = brc
                check(4) = brd
                check(5) = bre
                e.Graphics.FillPolygon(checkBrush, check, System.Drawing.Drawing2D.FillMode.Winding)
            End Using
        End If

        ' frame
        Using framePen As New Pen(foreColorLight)
            ' Width and height are reduced by 1 so the pen's outline stays inside the button
            ' bounds.
            e.Graphics.DrawRectangle(framePen, bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1)
        End Using
        e.Graphics.SmoothingMode = smOld
        e.Graphics.Clip = clipOld
        ' The clip region obtained above is a copy that this method owns, so it is released once
        ' restored.
        clipOld.Dispose()
    End Sub

#End Region

#Region "Color manipulation"

    ''' <summary>
    ''' Maps 0 to 255 onto a lighter range. 0 gives 232 × ln 2 ≈ 160.8, stored as 161. 255 gives 232
    ''' × ln 3 ≈ 254.9, stored as 255.
    ''' </summary>
    Private Shared Function LighterColorComponent(ByVal intensity As Byte) As Byte
        Return CByte(232 * Math.Log(2 + intensity / 255))
    End Function

    ''' <summary>
    ''' Lightens each channel separately. The result is always fully opaque because the alpha of the
    ''' input is not carried over.
    ''' </summary>
    Private Shared Function LighterColor(ByVal clr As Color) As Color
        Return Color.FromArgb(LighterColorComponent(clr.R), LighterColorComponent(clr.G), LighterColorComponent(clr.B))
    End Function

#End Region

#Region "iGCustomFilterCondition"

    ''' <summary>
    ''' One custom condition. The parsed forms are filled by UpdateCurrentFilterCriteria. Each stays
    ''' empty when the parameter does not parse as that type.
    ''' </summary>
    <Serializable()> _
    Friend Class iGCustomFilterCondition
        Public FilterOp As iGCustomFilterOperator
        Public FilterParm As String

        Public FilterParmAsLong As Nullable(Of Long)
        Public FilterParmAsDecimal As Nullable(Of Decimal)
        Public FilterParmAsSingle As Nullable(Of Single)
        Public FilterParmAsDouble As Nullable(Of Double)
        Public FilterParmAsDate As Nullable(Of DateTime)
    End Class

#End Region

#Region "iGFilterCriteriaBinder"

    ' A filter string (and each column of a filter file) holds one iGFilterCriteria: only the types
    ' it is made of are admitted when it is read back, any other type is refused.
    Private NotInheritable Class iGFilterCriteriaBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        Private Shared ReadOnly fAllowedTypes As New HashSet(Of Type)(New Type() { _
            GetType(iGFilterCriteria), GetType(iGCustomFilterCondition), GetType(iGCustomFilterOperator), GetType(iGRuleUnionOperator), _
            GetType(List(Of iGCustomFilterCondition)), GetType(SortedDictionary(Of String, Object)), GetType(KeyValuePair(Of String, Object)), _
            GetType(SortedDictionary(Of String, Object)).GetNestedType("KeyValuePairComparer", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic).MakeGenericType(GetType(String), GetType(Object)), _
            GetType(SortedDictionary(Of String, Object)).Assembly.GetType("System.Collections.Generic.TreeSet`1").MakeGenericType(GetType(KeyValuePair(Of String, Object))), _
            StringComparer.CurrentCultureIgnoreCase.GetType(), GetType(System.Globalization.CompareInfo), GetType(System.Globalization.CompareOptions), _
            GetType(System.Globalization.SortVersion), GetType(Guid)})

        ''' <summary>
        ''' The type is resolved without throwing. An unresolved type and a type outside the list
        ''' both end in a SerializationException naming it.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            Dim t As Type = Type.GetType(typeName & ", " & assemblyName, False)

            If t Is Nothing OrElse Not fAllowedTypes.Contains(t) Then
                Throw New System.Runtime.Serialization.SerializationException("Type not allowed in a filter: " & typeName)
            End If

            Return t
        End Function
    End Class

#End Region

#Region "iGFilterCriteria"

    <Serializable()> _
    Friend Class iGFilterCriteria
        ''' <summary>
        ''' True means no value restriction. A newly created criteria object is therefore empty.
        ''' </summary>
        Public SelectAllItems As Boolean = True

        ' dictionary is sorted by item text
        ' value can be used for additional info, e.g. value to sort
        Public SelectedItems() As SortedDictionary(Of String, Object)

        ' Boolean AND and OR are supported only
        Public CustomFilterConditions As New List(Of iGCustomFilterCondition)
        Public CustomFilterOperator As iGRuleUnionOperator = iGRuleUnionOperator.And

        ''' <summary>
        ''' One dictionary per value type, using the same case-insensitive current-culture comparer
        ''' as the item list, so lookups of cell text ignore case.
        ''' </summary>
        Public Sub New()
            ReDim SelectedItems(cAFMValueTypesMax)

            For i As Integer = 0 To cAFMValueTypesMax
                SelectedItems(i) = New SortedDictionary(Of String, Object)(StringComparer.CurrentCultureIgnoreCase)
            Next
        End Sub

        ''' <summary>
        ''' Builds the header tooltip. Empty criteria report "showing all". Otherwise selected
        ''' values are listed across types in slot order, with blank keys shown as the blank-item
        ''' label. The conditions follow, joined by the localized and or or word. When both parts
        ''' exist, they are joined with "or", and several conditions are put in parentheses.
        ''' </summary>
        Public Function GetToolTipText(ByVal afm As iGAutoFilterManager) As String
            Dim afmStrings As iGUIStrings = afm.UIStrings

            If IsEmpty Then
                Return afmStrings.FilterToolTip.ShowingAll
            End If

            Dim tip As String = String.Empty
            Dim tipItemText As New StringBuilder()
            Dim tipTruncated As Boolean = False

            For Each selectedItemsByType As SortedDictionary(Of String, Object) In SelectedItems
                For Each item As KeyValuePair(Of String, Object) In selectedItemsByType
                    ' The length test runs before each value is appended, so the list stops only
                    ' after reaching 120 characters and may end somewhat longer before "; ..." is
                    ' added.
                    If tipItemText.Length >= 120 Then
                        tipItemText.Append("; ...")
                        tipTruncated = True
                        Exit For
                    Else
                        If tipItemText.Length > 0 Then
                            tipItemText.Append("; ")
                        End If

                        If String.IsNullOrEmpty(item.Key) Then
                            tipItemText.Append(afmStrings.ItemList.BlankItem)
                        Else
                            tipItemText.Append(item.Key)
                        End If
                    End If
                Next

                If tipTruncated Then
                    Exit For
                End If
            Next

            If tipItemText.Length > 0 Then
                tip = afmStrings.FilterToolTip.OperatorIn & " """ & tipItemText.ToString & """"
            End If

            If CustomFilterConditions.Count > 0 Then
                Dim tipCustomOpText As New StringBuilder()

                For Each condi As iGCustomFilterCondition In CustomFilterConditions
                    If tipCustomOpText.Length > 0 Then
                        tipCustomOpText.Append(" ")

                        Select Case CustomFilterOperator
                            Case iGRuleUnionOperator.And
                                tipCustomOpText.Append(afmStrings.FilterToolTip.OperatorAnd)
                            Case iGRuleUnionOperator.Or
                                tipCustomOpText.Append(afmStrings.FilterToolTip.OperatorOr)
                            Case Else
                                ' nothing
                        End Select

                        tipCustomOpText.Append(" ")
                    End If

                    tipCustomOpText.Append(afm.GetCustomFilterOpText(condi.FilterOp, False))
                    tipCustomOpText.Append(" """)
                    tipCustomOpText.Append(condi.FilterParm)
                    tipCustomOpText.Append("""")
                Next

                If String.IsNullOrEmpty(tip) Then
                    tip = tipCustomOpText.ToString()
                ElseIf Me.CustomFilterConditions.Count = 1 Then
                    tip = tip & " " & ControlChars.NewLine & afmStrings.FilterToolTip.OperatorOr & " " & tipCustomOpText.ToString()
                Else
                    tip = tip & " " & ControlChars.NewLine & afmStrings.FilterToolTip.OperatorOr & " (" & tipCustomOpText.ToString() & ")"
                End If
            End If

            Return tip
        End Function

        ''' <summary>
        ''' Reports whether the column filters nothing. With SelectAllItems set, it is empty even
        ''' when conditions exist. Otherwise it is empty only when no value is selected in any type
        ''' and there are no conditions.
        ''' </summary>
        Public ReadOnly Property IsEmpty As Boolean
            Get
                Dim anySelection As Boolean

                If SelectAllItems Then
                    Return True
                Else
                    anySelection = False

                    For Each selectedItemsByType As SortedDictionary(Of String, Object) In SelectedItems
                        If selectedItemsByType.Count > 0 Then
                            anySelection = True
                            Exit For
                        End If
                    Next

                    Return ((Not anySelection) AndAlso (CustomFilterConditions.Count = 0))
                End If
            End Get
        End Property
    End Class

#End Region

End Class

' end of file
