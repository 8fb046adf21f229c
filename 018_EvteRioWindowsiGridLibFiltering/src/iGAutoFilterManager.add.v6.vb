Imports EvteRio.Windows.iGridLib
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Collections.Generic

Partial Public Class iGAutoFilterManager
    Inherits System.ComponentModel.Component

    Private Class iGDropDownFilterBox
        Inherits System.ComponentModel.Component
        Implements IiGDropDownControl

        ''' <summary>
        ''' Horizontal inset between the container edge and every child control. It is also added to
        ''' the computed height in ApplyFontSettingsAndAutoSize, so a change moves both layout and
        ''' box size.
        ''' </summary>
        Const CONTAINER_PADDING As Integer = 4
        ''' <summary>
        ''' Vertical gap between stacked controls. It is doubled above the item list when the custom
        ''' condition area is shown.
        ''' </summary>
        Const SPACE_BETWEEN_CONTROLS As Integer = 4

        ''' <summary>
        ''' Item-list grid columns. Column 0 holds the check box and column 1 the text the user
        ''' sees. Column 2 keeps the raw filter text that becomes the key in SelectedItems. Column 3
        ''' stores the iGAFMValueType and column 4 the value used for sorting. Columns 2 to 4 are
        ''' created hidden in the constructor.
        ''' </summary>
        Const GRID_ITEM_LIST_COL_CHK As Integer = 0
        Const GRID_ITEM_LIST_COL_USER_TEXT As Integer = 1
        Const GRID_ITEM_LIST_COL_FILTER_TEXT As Integer = 2
        Const GRID_ITEM_LIST_COL_VALUE_TYPE As Integer = 3
        Const GRID_ITEM_LIST_COL_VALUE_SORT As Integer = 4
        ''' <summary>
        ''' Row 0 of the item list is the "select all" row. Real items start at this index, which is
        ''' why the loops test Index &gt;= GRID_ITEM_LIST_SPECIAL_ROWS and the counts subtract 1
        ''' from Rows.Count.
        ''' </summary>
        Const GRID_ITEM_LIST_SPECIAL_ROWS As Integer = 1
        Const GRID_ITEM_LIST_ROW_SELECT_ALL As Integer = 0
        ''' <summary>
        ''' Custom-condition grid columns: operator image, typed parameter, calendar button and
        ''' remove button. The column order must match the Cols.Add order in the constructor.
        ''' </summary>
        Const GRID_CUSTOM_FILTER_COL_OP As Integer = 0
        Const GRID_CUSTOM_FILTER_COL_PARM As Integer = 1
        Const GRID_CUSTOM_FILTER_COL_DATEPICK As Integer = 2
        Const GRID_CUSTOM_FILTER_COL_REMOVE As Integer = 3
        ''' <summary>
        ''' Padding around images drawn in the custom grid. The vertical value feeds the row height.
        ''' The horizontal value widens the image columns and also shrinks the drawing rectangle on
        ''' both axes in CustomDrawCellForeground.
        ''' </summary>
        Const GRID_CUSTOM_FILTER_IMAGE_V_PADDING As Integer = 1
        Const GRID_CUSTOM_FILTER_IMAGE_H_PADDING As Integer = 2

        ''' <summary>
        ''' Adding this text to a drop-down or context menu's item collection produces a separator
        ''' item rather than a clickable entry.
        ''' </summary>
        Const MENU_STRIP_SEPARATOR_ITEM As String = "-"

#Region "Subclassing"

        ''' <summary>
        ''' Every child control is created once with the box and kept for its lifetime. WithEvents
        ''' lets the Handles clauses below wire their events without explicit AddHandler calls.
        ''' </summary>
        Private WithEvents fContainer As AFMContainerControl = New AFMContainerControl()
        ''' <summary>
        ''' Shared tooltip for the search box, item list and conditions combo. ActivateTooltips
        ''' switches it on and off from the "show interface tips" menu check.
        ''' </summary>
        Private fToolTip As New ToolTip()
        Private WithEvents fToolStripMain As AFMToolStrip = New AFMToolStrip()
        Private WithEvents fToolStripDropDownButtonClear As New ToolStripDropDownButton()
        Private WithEvents fToolStripMenuItemClearColumnFilter As New ToolStripMenuItem()
        Private WithEvents fToolStripMenuItemClearGridFilter As New ToolStripMenuItem()
        Private WithEvents fToolStripDropDownButtonMoreFilters As New ToolStripDropDownButton()
        Private WithEvents fToolStripDropDownButtonTools As New ToolStripDropDownButton()
        Private WithEvents fToolStripMenuItemSaveGridFilter As New ToolStripMenuItem()
        Private WithEvents fToolStripMenuItemRestoreGridFilter As New ToolStripMenuItem()
        Private WithEvents fToolStripMenuItemKeepAbsentCheckedItems As New ToolStripMenuItem()
        Private WithEvents fToolStripMenuItemReapplyFilterAfterEditing As New ToolStripMenuItem()
        Private WithEvents fToolStripMenuItemShowInterfaceTips As New ToolStripMenuItem()
        ''' <summary>
        ''' One operator menu serves two purposes: the "more filters" button adds a new condition
        ''' row, and a click on an operator cell changes that row. fEditCustomConditionOperator
        ''' tells ItemClicked which case applies.
        ''' </summary>
        Private WithEvents fContextMenuStripCustomFilterOperators As New ContextMenuStrip()
        ''' <summary>
        ''' Floating drop-down that shows the month calendar under the calendar cell of a custom
        ''' condition row.
        ''' </summary>
        Private WithEvents fToolStripDropDownCustomFilterDatePicker As New ToolStripDropDown()
        Private WithEvents fToolStripControlHostCustomFilterDatePicker As New AFMToolStripControlHostDatePicker()
        ''' <summary>
        ''' Search box that narrows the item list as the user types, see fTextBoxSearch_TextChanged.
        ''' </summary>
        Private WithEvents fTextBoxSearch As New AFMSearchTextBox()
        ''' <summary>
        ''' Grid listing the distinct values of the column, one checkable row each, below the
        ''' "select all" row.
        ''' </summary>
        Private WithEvents fGridItemList As New iGrid()
        Private WithEvents fComboBoxConditionsOperator As New ComboBox()
        ''' <summary>
        ''' Grid of custom conditions, one row per operator and parameter pair. It stays hidden
        ''' while it has no rows.
        ''' </summary>
        Private WithEvents fGridCustomFilter As New iGrid()
        Private WithEvents fToolStripOKCancel As New AFMToolStrip()
        Private WithEvents fToolStripButtonOK As New ToolStripButton()
        Private WithEvents fToolStripButtonCancel As New ToolStripButton()
        Private WithEvents fToolStripButtonApply As New ToolStripButton()

#End Region

#Region "iGDropDownFilterBox constructor"

        ' used to show "absent checked items" in the filter item list
        Private fAbsentItemCellStyle As iGCellStyle = New iGCellStyle()

        ''' <summary>
        ''' Images drawn in custom grid cells. Their sizes drive the fixed column widths and the
        ''' minimum row height, so they must be loaded before the grid is configured.
        ''' </summary>
        Private fImageCalendar As Image
        Private fImageActionRemove As Image
        ''' <summary>
        ''' Indexed by the numeric value of iGCustomFilterOperator. This requires the enum values to
        ''' run from 0 without gaps.
        ''' </summary>
        Private fOperatorImages As Image()

        ''' <summary>
        ''' The box keeps references to the parent grid and the manager, which later calls use for
        ''' right-to-left mode, strings, colors and filtering. fParentGrid is assigned before the
        ''' operator images are loaded because GetCustomFilterOpImageID reads its RightToLeft
        ''' setting. A fresh iGFilterCriteria starts as select-all, that is, no filter.
        ''' </summary>
        Public Sub New(ByVal grid As iGrid, ByVal colIndex As Integer, ByVal afm As iGAutoFilterManager)
            fParentGrid = grid
            fAFM = afm
            fCurrentFilterCriteria = New iGFilterCriteria()

            ' Bitmaps are read from manifest resources located through the iGAutoFilterManager
            ' type, so each named image must be embedded beside that type.
            fImageCalendar = New Bitmap(GetType(iGAutoFilterManager), "Calendar.png")
            fImageActionRemove = New Bitmap(GetType(iGAutoFilterManager), "ActionRemove.png")

            ' array of images for comboboxes
            Dim operatorCount As Integer = [Enum].GetValues(GetType(iGCustomFilterOperator)).Length - 1
            ' ReDim takes the upper bound, so the array gets one slot per operator. With the
            ' twelve operators the count is 11 and the slots are 0 to 11.
            ReDim fOperatorImages(operatorCount)

            For i As Integer = 0 To operatorCount
                Dim op As iGCustomFilterOperator = CType(i, iGCustomFilterOperator)
                ' The resource name comes from GetCustomFilterOpImageID, which in right-to-left
                ' mode swaps directional operators. The slot for GreaterThan then holds the
                ' LessThan picture.
                fOperatorImages(op) = New Bitmap(GetType(iGAutoFilterManager), Me.GetCustomFilterOpImageID(op) & ".png")
            Next

            ' search textbox
            fTextBoxSearch.BorderStyle = BorderStyle.FixedSingle

            ' grid with filter entries
            With fGridItemList
                ' BeginUpdate/EndUpdate batch the column setup so the grid lays out once.
                .BeginUpdate()
                .BorderStyle = iGBorderStyle.NoBorder
                .Header.Visible = False
                .GridLines.Mode = iGGridLinesMode.None
                ' The list is read-only so a click never opens an editor. Check marks are toggled
                ' only by code in the CellClick and KeyPress handlers.
                .ReadOnly = True
                .HScrollBar.Visibility = iGScrollBarVisibility.Never
                .ProcessTab = False
                ' Lets fGridItemList_CustomDrawBackground paint the "no items" message when the
                ' list is empty.
                .DrawCustomBackground = True
                ' Typing in the focused list jumps to a matching row without filtering it.
                .SearchAsType.Mode = iGSearchAsTypeMode.SearchOnly
                ' The 16-pixel check column plus a 2-pixel left indent leaves room for the check
                ' box. AdjustTextColWidth subtracts this width when sizing the text column.
                Dim checkColStyle As iGCellStyle = .Cols.Add(String.Empty, 16).CellStyle
                checkColStyle.Type = iGCellType.Check
                checkColStyle.Selectable = iGBool.True
                checkColStyle.ContentIndent = New iGIndent(2, 0, 0, 0)
                checkColStyle.ImageAlign = iGContentAlignment.MiddleRight
                ' The visible text column, followed by the three hidden data columns for filter
                ' text, value type and sort value.
                .Cols.Add()
                .Cols.Add().Visible = False
                .Cols.Add().Visible = False
                .Cols.Add().Visible = False
                .EndUpdate()
            End With

            ' buttons in a toolstrip
            With Me.fToolStripButtonOK
                .Image = New Bitmap(GetType(iGAutoFilterManager), "ButtonOK.png")
                .Alignment = ToolStripItemAlignment.Right
            End With

            With Me.fToolStripButtonCancel
                .Image = New Bitmap(GetType(iGAutoFilterManager), "ButtonCancel.png")
                .Alignment = ToolStripItemAlignment.Right
            End With

            With Me.fToolStripButtonApply
                .Image = New Bitmap(GetType(iGAutoFilterManager), "ButtonApply.png")
                .Alignment = ToolStripItemAlignment.Right
            End With

            With Me.fToolStripOKCancel
                ' With docking and auto size off, fContainer_Resize positions this strip
                ' explicitly at the bottom of the container.
                .Dock = System.Windows.Forms.DockStyle.None
                .AutoSize = False
                .GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
                .BackColor = Color.Transparent
                .Items.Add(Me.fToolStripButtonApply)
                .Items.Add(Me.fToolStripButtonCancel)
                .Items.Add(Me.fToolStripButtonOK)
            End With

            ' dropdown menu 1
            With Me.fToolStripMenuItemClearColumnFilter
                .Image = New Bitmap(GetType(iGAutoFilterManager), "ClearFilter_Column.png")
                ' Shortcut shown in the menu. The Clear menu items act through their Click
                ' handlers.
                .ShortcutKeys = Keys.Control Or Keys.Delete
            End With

            With Me.fToolStripMenuItemClearGridFilter
                .Image = New Bitmap(GetType(iGAutoFilterManager), "ClearFilter_Grid.png")
                .ShortcutKeys = Keys.Control Or Keys.Shift Or Keys.Delete
            End With

            ' dropdown menu 2
            With Me.fToolStripDropDownButtonClear
                .Image = New Bitmap(GetType(iGAutoFilterManager), "ClearFilter.png")
                ' The Clear drop-down groups "clear this column" and "clear the whole grid".
                .DropDownItems.Add(Me.fToolStripMenuItemClearColumnFilter)
                .DropDownItems.Add(Me.fToolStripMenuItemClearGridFilter)
            End With

            ' dropdown menu 3
            With Me.fToolStripMenuItemSaveGridFilter
                .Image = New Bitmap(GetType(iGAutoFilterManager), "Save.png")
                .ShortcutKeys = Keys.Control Or Keys.S
            End With

            With Me.fToolStripMenuItemRestoreGridFilter
                .Image = New Bitmap(GetType(iGAutoFilterManager), "Restore.png")
                .ShortcutKeys = Keys.Control Or Keys.O
            End With

            With Me.fToolStripDropDownButtonTools
                .Image = New Bitmap(GetType(iGAutoFilterManager), "Tools.png")
                ' The Tools button sits at the right end of the main strip and holds save,
                ' restore, the two behavior toggles and the tips toggle.
                .Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
                .DropDownItems.Add(Me.fToolStripMenuItemSaveGridFilter)
                .DropDownItems.Add(Me.fToolStripMenuItemRestoreGridFilter)
                .DropDownItems.Add(iGDropDownFilterBox.MENU_STRIP_SEPARATOR_ITEM)
                .DropDownItems.Add(Me.fToolStripMenuItemKeepAbsentCheckedItems)
                .DropDownItems.Add(Me.fToolStripMenuItemReapplyFilterAfterEditing)
                .DropDownItems.Add(iGDropDownFilterBox.MENU_STRIP_SEPARATOR_ITEM)
                .DropDownItems.Add(Me.fToolStripMenuItemShowInterfaceTips)
            End With

            ' The More Filters button opens the same operator menu that ApplyUIStrings fills and
            ' that operator cells show.
            Me.fToolStripDropDownButtonMoreFilters.DropDown = Me.fContextMenuStripCustomFilterOperators

            ' main toolstrip with first menu and tools
            With Me.fToolStripMain
                .GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
                .Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
                .Items.Add(Me.fToolStripDropDownButtonClear)
                .Items.Add(Me.fToolStripDropDownButtonMoreFilters)
                .Items.Add(Me.fToolStripDropDownButtonTools)
            End With

            ' custom filter date picker
            With Me.fToolStripDropDownCustomFilterDatePicker
                ' Zero margin and padding on the drop-down, with a 2-pixel margin on the host,
                ' keep the calendar tight inside its popup.
                .Margin = System.Windows.Forms.Padding.Empty
                .Padding = System.Windows.Forms.Padding.Empty

                Me.fToolStripControlHostCustomFilterDatePicker.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
                Me.fToolStripControlHostCustomFilterDatePicker.Padding = System.Windows.Forms.Padding.Empty

                .Items.Add(Me.fToolStripControlHostCustomFilterDatePicker)
            End With

            ' custom filter operator
            With fComboBoxConditionsOperator
                ' Two placeholder entries keep indexes 0 and 1 valid. ApplyUIStrings replaces
                ' their text with the "all true" (And) and "at least one true" (Or) captions. The
                ' index order is what UpdateCurrentFilterCriteria and
                ' DisplayCustomConditionsOperator rely on.
                .DropDownStyle = ComboBoxStyle.DropDownList
                .FlatStyle = FlatStyle.System
                .Items.Add(String.Empty)
                .Items.Add(String.Empty)
            End With

            ' grid with custom filter
            With fGridCustomFilter
                .BeginUpdate()
                .BorderStyle = iGBorderStyle.NoBorder
                .Header.Visible = False
                ' Only dotted horizontal lines separate condition rows. The last row gets the same
                ' style.
                .GridLines.Mode = iGGridLinesMode.Horizontal
                .GridLines.Horizontal.DashStyle = DashStyle.Dot
                .GridLines.HorizontalLastRow.DashStyle = DashStyle.Dot
                .ProcessTab = False

                Dim operatorColumn As iGCol = .Cols.Add()
                ' The operator column is as wide as an image plus padding on both sides. For
                ' example, a 16-pixel image gives 16 + 2 × 2 = 20 pixels. Sizing is disabled so
                ' the image always fits.
                operatorColumn.Width = fOperatorImages(0).Width + 2 * GRID_CUSTOM_FILTER_IMAGE_H_PADDING
                operatorColumn.CellStyle.CustomDrawFlags = iGCustomDrawFlags.Foreground
                operatorColumn.CellStyle.ReadOnly = iGBool.False
                operatorColumn.AllowSizing = False

                Dim valueColumn As iGCol = .Cols.Add()
                valueColumn.CellStyle.TextAlign = iGContentAlignment.MiddleLeft
                ' Parameters are kept as strings. UpdateCurrentFilterCriteria parses them into
                ' number and date forms when the filter is accepted.
                valueColumn.CellStyle.ValueType = GetType(String)
                ' A single click does not open the editor, so a click on the value cell only
                ' selects it.
                valueColumn.CellStyle.SingleClickEdit = iGBool.False

                Dim selectColumn As iGCol = .Cols.Add()
                selectColumn.Width = fImageCalendar.Width + 2 * GRID_CUSTOM_FILTER_IMAGE_H_PADDING
                selectColumn.CellStyle.CustomDrawFlags = iGCustomDrawFlags.Foreground
                selectColumn.CellStyle.ReadOnly = iGBool.False
                selectColumn.AllowSizing = False

                Dim deleteColumn As iGCol = .Cols.Add()
                deleteColumn.Width = fImageActionRemove.Width + 2 * GRID_CUSTOM_FILTER_IMAGE_H_PADDING
                deleteColumn.CellStyle.CustomDrawFlags = iGCustomDrawFlags.Foreground
                deleteColumn.CellStyle.ReadOnly = iGBool.False
                deleteColumn.AllowSizing = False

                ' With auto resizing, the parameter column takes the width left over by the three
                ' fixed image columns.
                .AutoResizeCols = True
                .EndUpdate()
            End With

            ' The container and the calendar popup follow the parent grid's right-to-left setting,
            ' as do the images chosen earlier.
            fContainer.RightToLeft = fParentGrid.RightToLeft
            Me.fToolStripDropDownCustomFilterDatePicker.RightToLeft = fParentGrid.RightToLeft
            Me.fToolStripControlHostCustomFilterDatePicker.RightToLeft = fParentGrid.RightToLeft
            fContainer.TabStop = False
            ' Controls are added in the order of the layout. The combo and the custom grid start
            ' hidden and become visible only in fContainer_Resize once condition rows exist.
            Dim fContainerCtls As Control.ControlCollection = fContainer.Controls
            fContainerCtls.Add(Me.fToolStripMain)
            fContainerCtls.Add(Me.fTextBoxSearch)
            fContainerCtls.Add(Me.fGridItemList)
            fComboBoxConditionsOperator.Visible = False
            fGridCustomFilter.Visible = False
            fContainerCtls.Add(fComboBoxConditionsOperator)
            fContainerCtls.Add(fGridCustomFilter)
            fContainerCtls.Add(Me.fToolStripOKCancel)

            ' Strings go first, then colors and renderers. Font and size come last because
            ' ApplyFontSettingsAndAutoSize measures the combo items that ApplyUIStrings has just
            ' set and computes the container size from font-dependent heights.
            Me.ApplyUIStrings()
            Me.ApplyMainColorSettings()
            Me.ApplyToolStripColorSettings()
            Me.ApplyFontSettingsAndAutoSize()
        End Sub

#End Region

#Region "Dispose"

        ''' <summary>
        ''' The italic font is created by this class in ApplyFontSettingsAndAutoSize, so it is
        ''' released before being replaced and when the box is disposed.
        ''' </summary>
        Private Sub DisposeAbsentItemCellStyleFont()
            If fAbsentItemCellStyle.Font IsNot Nothing Then
                fAbsentItemCellStyle.Font.Dispose()
            End If
        End Sub

        ' Dispose() calls Dispose(True)
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' fDisposed makes a second Dispose call do nothing.
            If Not fDisposed Then
                If disposing Then
                    DisposeAbsentItemCellStyleFont()
                    Dim fContainerCtls As Control.ControlCollection = fContainer.Controls
                    ' The tool strips are taken out of the container and hidden before they are
                    ' disposed.
                    fContainerCtls.Remove(Me.fToolStripMain)
                    fContainerCtls.Remove(Me.fToolStripOKCancel)
                    Me.fToolStripMain.Visible = False
                    Me.fToolStripOKCancel.Visible = False
                    Me.fContextMenuStripCustomFilterOperators.Visible = False
                    Me.fToolStripDropDownCustomFilterDatePicker.Visible = False
                    Me.fToolStripControlHostCustomFilterDatePicker.Visible = False
                    ' Only the images assigned in the constructor are released here. Menu items
                    ' without an image are skipped by the Nothing test.
                    For Each item As ToolStripItem In New ToolStripItem() {fToolStripButtonOK, fToolStripButtonCancel, fToolStripButtonApply, fToolStripMenuItemClearColumnFilter, fToolStripMenuItemClearGridFilter, fToolStripDropDownButtonClear, fToolStripMenuItemSaveGridFilter, fToolStripMenuItemRestoreGridFilter, fToolStripDropDownButtonTools}
                        If item.Image IsNot Nothing Then item.Image.Dispose()
                    Next
                    Me.fToolStripMain.Dispose()
                    Me.fToolStripOKCancel.Dispose()
                    Me.fContextMenuStripCustomFilterOperators.Dispose()
                    Me.fToolStripDropDownCustomFilterDatePicker.Dispose()
                    Me.fToolStripControlHostCustomFilterDatePicker.Dispose()

                    ' Each strip's overflow drop-down is disposed as well when one exists.
                    Dim olt As ToolStripOverflow

                    olt = DirectCast(Me.fToolStripMain.OverflowButton.DropDown, ToolStripOverflow)
                    If olt IsNot Nothing Then olt.Dispose()

                    olt = DirectCast(Me.fToolStripOKCancel.OverflowButton.DropDown, ToolStripOverflow)
                    If olt IsNot Nothing Then olt.Dispose()

                    Me.fGridItemList.Dispose()
                    Me.fGridCustomFilter.Dispose()

                    fToolTip.Dispose()
                    fImageCalendar.Dispose()
                    fImageActionRemove.Dispose()
                    ' The operator images are also shown by the operator menu items, so they are
                    ' released only here, together with the other shared images.
                    For Each img As Image In fOperatorImages
                        If img IsNot Nothing Then img.Dispose()
                    Next
                End If

                ' The flag is set whether or not managed cleanup ran, and the base Component then
                ' completes disposal.
                fDisposed = True
                MyBase.Dispose(disposing)
            End If
        End Sub

#End Region

#Region "Event handlers"

#Region "Container"

        ''' <summary>
        ''' Lays out the box from the outside in. The search box goes under the main strip and the
        ''' OK/Cancel strip at the bottom. When conditions exist, the custom grid and the combo
        ''' stack upward from the OK strip. The item list fills the space between. For example, with
        ''' 18-pixel custom rows the custom grid is 18 × 3 + 2 = 56 pixels high, and on a
        ''' 300-pixel-wide container every control gets 300 − 2 × 4 = 292 pixels.
        ''' </summary>
        Private Sub fContainer_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles fContainer.Resize
            Dim newFilterItemListBottom As Integer
            Dim customFilterGridHeight As Integer = fGridCustomFilter.DefaultRow.Height * 3 + 2
            Dim vCtlWidth As Integer = fContainer.Width - 2 * CONTAINER_PADDING

            fContainer.SuspendLayout()

            ' Search TextBox
            fTextBoxSearch.Bounds = New Rectangle(CONTAINER_PADDING, Me.fToolStripMain.Height + CONTAINER_PADDING, _
                vCtlWidth, fTextBoxSearch.Height)

            Me.fToolStripOKCancel.Bounds = New Rectangle(CONTAINER_PADDING, _
                fContainer.Height - Me.fToolStripOKCancel.Height - CONTAINER_PADDING, vCtlWidth, Me.fToolStripOKCancel.Height)

            ' The item list always starts one gap below the search box. Only its bottom edge
            ' depends on the custom area.
            Dim filterItemListTop As Integer = fTextBoxSearch.Bounds.Bottom + SPACE_BETWEEN_CONTROLS

            ' The condition area appears only when at least one condition row exists. Removing the
            ' last row hides it again at the next resize.
            If fGridCustomFilter.Rows.Count > 0 Then
                ' Custom Conditions
                fComboBoxConditionsOperator.Visible = True
                fGridCustomFilter.Visible = True

                fGridCustomFilter.Bounds = New Rectangle(CONTAINER_PADDING, _
                    Me.fToolStripOKCancel.Top - SPACE_BETWEEN_CONTROLS - customFilterGridHeight, vCtlWidth, customFilterGridHeight)

                fComboBoxConditionsOperator.Width = vCtlWidth
                fComboBoxConditionsOperator.Location = New Point(CONTAINER_PADDING, _
                    fGridCustomFilter.Top - SPACE_BETWEEN_CONTROLS - fComboBoxConditionsOperator.Height)

                ' The drop-down list is at least as wide as the widest caption measured in
                ' CalcComboBoxConditionsOperatorMinDropDownWidth, even when the box is narrow.
                fComboBoxConditionsOperator.DropDownWidth = Math.Max(fComboBoxConditionsOperator.Width, _
                    fComboBoxConditionsOperatorMinDropDownWidth)

                ' Two gaps separate the item list from the combo, visually splitting the two
                ' filter parts.
                newFilterItemListBottom = fComboBoxConditionsOperator.Top - 2 * SPACE_BETWEEN_CONTROLS
            Else
                fComboBoxConditionsOperator.Visible = False
                fGridCustomFilter.Visible = False
                newFilterItemListBottom = Me.fToolStripOKCancel.Top - SPACE_BETWEEN_CONTROLS
            End If

            ' Filter Items List
            fGridItemList.Bounds = New Rectangle(CONTAINER_PADDING, filterItemListTop, _
                vCtlWidth, newFilterItemListBottom - filterItemListTop)

            ' Runs after the new list bounds are set, because the text column width is derived
            ' from the list's cell area.
            AdjustTextColWidth()
            fContainer.ResumeLayout()
        End Sub

        ''' <summary>
        ''' Receives every command key the container sees before normal processing. Enter accepts
        ''' the box unless a condition cell is being edited or OK is disabled. Escape closes the box
        ''' unless a condition cell is being edited, so the editor handles it first. Alt+A commits a
        ''' pending cell edit. Alt+E steps through the combo: index 0 goes to (0 + 1) mod 2 = 1, and
        ''' 1 goes back to 0.
        ''' </summary>
        Private Sub fContainer_ProcessCmdKeyEvent(ByVal keyData As Keys) Handles fContainer.ProcessCmdKeyEvent
            Select Case keyData
                Case Keys.Enter
                    If fGridCustomFilter.IsEditing OrElse Not fToolStripButtonOK.Enabled Then
                        Return
                    End If

                    ' The handlers are called directly with no sender, so keyboard and mouse share
                    ' one path.
                    Me.fToolStripButtonOK_Click(Nothing, EventArgs.Empty)
                    Return
                Case Keys.Escape
                    If fGridCustomFilter.IsEditing Then
                        Return
                    End If

                    Me.fToolStripButtonCancel_Click(Nothing, EventArgs.Empty)
                    Return
                Case Keys.A Or Keys.Alt
                    If fGridCustomFilter.IsEditing Then
                        fGridCustomFilter.CommitEditCurCell()
                    End If
                    Return
                Case Keys.E Or Keys.Alt
                    fComboBoxConditionsOperator.SelectedIndex = (fComboBoxConditionsOperator.SelectedIndex + 1) Mod fComboBoxConditionsOperator.Items.Count
            End Select
        End Sub

#End Region

#Region "Tool Strips"

        ' BeforeItemClick ensures the background grid is in sync in case of item click
        ' immediately after editing of a grid cell

        Private Sub fToolStripOKCancel_BeforeItemClick() Handles fToolStripOKCancel.BeforeItemClick
            fGridCustomFilter.CommitEditCurCell()
        End Sub

        Private Sub fToolStripButtonCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles fToolStripButtonCancel.Click
            ' Closing without UpdateCurrentFilterCriteria discards whatever was changed in the
            ' box, because the stored criteria stay as they were.
            CloseFilterBox()
        End Sub

        Private Sub fToolStripButtonOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles fToolStripButtonOK.Click
            ' The order matters. The criteria are rebuilt from the controls first, because
            ' ReapplyFilter reads them back through GetColFilterCriteria. Only then is the box
            ' closed.
            UpdateCurrentFilterCriteria()
            fAFM.ReapplyFilter()
            CloseFilterBox()
        End Sub

        Private Sub fToolStripButtonApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles fToolStripButtonApply.Click
            UpdateCurrentFilterCriteria()

            ' keep the drop-down control open while the filter is reapplied
            fHideColHdrDropDown = False
            fAFM.ReapplyFilter()
            ' The flag is restored so later drop-down handling behaves as usual.
            fHideColHdrDropDown = True
        End Sub

        Private Sub fToolStripMain_BeforeItemClick() Handles fToolStripMain.BeforeItemClick
            fGridCustomFilter.CommitEditCurCell()
        End Sub

        Private Sub fToolStripDropDownButtonMoreFilters_Click(ByVal sender As Object, ByVal e As EventArgs) Handles fToolStripDropDownButtonMoreFilters.Click
            ' Opening the operator menu from this button means the next chosen operator adds a new
            ' row instead of changing the current one.
            fEditCustomConditionOperator = False
        End Sub

        Private Sub fToolStripMenuItemClearColumnFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fToolStripMenuItemClearColumnFilter.Click
            ' A new iGFilterCriteria selects everything and is therefore empty, so this column
            ' stops filtering while other columns keep theirs.
            fCurrentFilterCriteria = New iGFilterCriteria()
            fAFM.ReapplyFilter()
            CloseFilterBox()
        End Sub

        Private Sub fToolStripMenuItemClearGridFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fToolStripMenuItemClearGridFilter.Click
            ' The manager resets every column's criteria and shows all rows, so nothing needs to
            ' be rebuilt here before closing.
            fAFM.ClearFilter()
            CloseFilterBox()
        End Sub

        Private Sub fToolStripMenuItemSaveGridFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fToolStripMenuItemSaveGridFilter.Click
            Dim saveDialog As New SaveFileDialog()
            ' The file-type filter text comes from the localized UI strings. AddExtension lets the
            ' dialog append an extension when the user types none.
            saveDialog.Filter = fAFM.UIStrings.Dialogs.OpenSaveFileFilter
            saveDialog.AddExtension = True

            If saveDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                fAFM.SaveFilterToFile(saveDialog.FileName)
            End If
        End Sub

        Private Sub fToolStripMenuItemRestoreGridFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fToolStripMenuItemRestoreGridFilter.Click
            Dim loadDialog As New OpenFileDialog()
            loadDialog.Filter = fAFM.UIStrings.Dialogs.OpenSaveFileFilter

            If loadDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' RestoreFilterFromFile reports load errors itself in a message box and reapplies
                ' the filter on success.
                fAFM.RestoreFilterFromFile(loadDialog.FileName)
            End If
        End Sub

        Private Sub fToolStripMenuItemKeepAbsentCheckedItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fToolStripMenuItemKeepAbsentCheckedItems.Click
            ' The menu item's check state is flipped by hand and then written through to the
            ' manager. OnShowing reads the manager's value back, so the setting carries over to
            ' other columns' boxes.
            Dim keepAICI As Boolean = Not Me.fToolStripMenuItemKeepAbsentCheckedItems.Checked
            Me.fToolStripMenuItemKeepAbsentCheckedItems.Checked = keepAICI
            fAFM.KeepAbsentCheckedItems = keepAICI
        End Sub

        Private Sub fToolStripMenuItemReapplyFilterAfterEditing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fToolStripMenuItemReapplyFilterAfterEditing.Click
            Dim reapplyFAE As Boolean = Not Me.fToolStripMenuItemReapplyFilterAfterEditing.Checked
            Me.fToolStripMenuItemReapplyFilterAfterEditing.Checked = reapplyFAE
            fAFM.ReapplyFilterAfterEditing = reapplyFAE
        End Sub

        Private Sub fToolStripMenuItemShowInterfaceTips_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fToolStripMenuItemShowInterfaceTips.Click
            Dim showSITips As Boolean = Not Me.fToolStripMenuItemShowInterfaceTips.Checked
            Me.fToolStripMenuItemShowInterfaceTips.Checked = showSITips
            fAFM.ShowInterfaceTips = showSITips

            ' Tooltips take effect at once, without reopening the box.
            ActivateTooltips()
        End Sub

#End Region

#Region "Grid Item List"

        ''' <summary>
        ''' Any state other than Checked, including Indeterminate, becomes Checked. Only Checked
        ''' becomes Unchecked.
        ''' </summary>
        Private Sub CheckBoxSelectAllUserClick()
            If Me.CheckBoxSelectAll = CheckState.Checked Then
                Me.CheckBoxSelectAll = CheckState.Unchecked
            Else
                Me.CheckBoxSelectAll = CheckState.Checked
            End If
        End Sub

        ''' <summary>
        ''' A click on row 0 flips the select-all state and pushes it to every item. The property
        ''' setter only stores the value, so CheckBoxSelectAll_CheckedChanged must follow it. Any
        ''' other row toggles just that item.
        ''' </summary>
        Private Sub fGridItemList_CellClick(ByVal sender As Object, ByVal e As iGCellClickEventArgs) Handles fGridItemList.CellClick
            If e.RowIndex = GRID_ITEM_LIST_ROW_SELECT_ALL Then
                CheckBoxSelectAllUserClick()
                CheckBoxSelectAll_CheckedChanged()
            Else
                ToggleFilterItemCheck(e.RowIndex)
            End If
        End Sub

        ''' <summary>
        ''' After the item flips, the select-all row is recomputed from the new count. The OK button
        ''' then follows the updated state.
        ''' </summary>
        Private Sub ToggleFilterItemCheck(ByVal rowIndex As Integer)
            Dim cell As iGCell = fGridItemList.Cells(rowIndex, GRID_ITEM_LIST_COL_CHK)
            cell.Value = Not CBool(cell.Value)
            RefreshSelectAllStatus()
            SetButtonOKEnabled()
        End Sub

        ''' <summary>
        ''' The background is filled first. When no item rows are visible, a centered message is
        ''' drawn 10 pixels below the top. It says there are no values at all or no search matches,
        ''' depending on whether search text exists. The select-all row is hidden in that case, so
        ''' the message is not covered.
        ''' </summary>
        Private Sub fGridItemList_CustomDrawBackground(ByVal sender As Object, ByVal e As iGCustomDrawControlEventArgs) Handles fGridItemList.CustomDrawBackground
            Using bgBrush As New SolidBrush(fGridItemList.BackColor)
                e.Graphics.FillRectangle(bgBrush, e.Bounds)
            End Using

            If fVisibleFilterItemCount = 0 Then
                Using drawFormat As New StringFormat()
                    drawFormat.Alignment = StringAlignment.Center
                    Dim drawRect As New Rectangle(e.Bounds.Left, e.Bounds.Top + 10, e.Bounds.Width, e.Bounds.Height - 10)

                    Dim noItemsText As String

                    If String.IsNullOrEmpty(fTextBoxSearch.Text) Then
                        noItemsText = fAFM.UIStrings.MainControlsTexts.NoItemsAtAll
                    Else
                        noItemsText = fAFM.UIStrings.MainControlsTexts.NoItemsInSearchResults
                    End If

                    Using ftBrush As New SolidBrush(fGridItemList.ForeColor)
                        e.Graphics.DrawString(noItemsText, fGridCustomFilter.Font, ftBrush, drawRect, drawFormat)
                    End Using
                End Using
            End If
        End Sub

        Private Sub fGridItemList_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles fGridItemList.GotFocus
            With fGridItemList
                ' When the list gains focus with rows but no current row, the select-all row
                ' becomes current so arrow keys and Space have a starting point.
                If .Rows.Count > 0 AndAlso .CurRow Is Nothing Then
                    .SetCurRow(GRID_ITEM_LIST_ROW_SELECT_ALL)
                End If
            End With
        End Sub

        ''' <summary>
        ''' End and Home jump to the last and first cell of the list.
        ''' </summary>
        Private Sub fGridItemList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fGridItemList.KeyDown
            Select Case e.KeyData
                Case Keys.End
                    fGridItemList.PerformAction(iGActions.LastCell)
                Case Keys.Home
                    fGridItemList.PerformAction(iGActions.FirstCell)
            End Select
        End Sub

        Private Sub fGridItemList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fGridItemList.KeyPress
            ' Space toggles the current row the same way a click does. Setting Handled stops the
            ' grid from also treating the space as typed search input.
            If e.KeyChar = " "c Then
                ' to allow keyboard check with "space"
                Dim cell As iGCell = fGridItemList.CurCell

                If cell IsNot Nothing Then
                    If cell.RowIndex = GRID_ITEM_LIST_ROW_SELECT_ALL Then
                        CheckBoxSelectAllUserClick()
                        CheckBoxSelectAll_CheckedChanged()
                    Else
                        ToggleFilterItemCheck(cell.RowIndex)
                    End If
                End If

                e.Handled = True
            End If
        End Sub

#End Region

#Region "Grid Custom Filter"

        ''' <summary>
        ''' Runs the action of a custom condition cell. The operator cell opens the operator menu
        ''' below the cell, from its left edge, or its right edge in right-to-left mode. The
        ''' calendar cell opens the date picker on the row's date. The remove cell deletes the row
        ''' and refreshes the OK state. The parameter column has no action here and is edited
        ''' through the grid's own editor.
        ''' </summary>
        Private Sub GridCustomFilterColumnAction(ByVal colIndex As Integer, ByVal rowIndex As Integer, ByVal cellBounds As Rectangle)
            Select Case colIndex
                Case GRID_CUSTOM_FILTER_COL_OP
                    fEditCustomConditionOperator = True
                    Dim leftPos As Integer
                    If fParentGrid.RightToLeft = System.Windows.Forms.RightToLeft.No Then leftPos = cellBounds.Left Else leftPos = cellBounds.Right
                    fContextMenuStripCustomFilterOperators.Show(fGridCustomFilter, leftPos, cellBounds.Bottom)
                Case GRID_CUSTOM_FILTER_COL_DATEPICK
                    Dim curDate As DateTime

                    ' The parameter text is parsed with the current culture. If it is not a date,
                    ' the calendar opens on the current date.
                    If Not DateTime.TryParse(CStr(fGridCustomFilter.CurRow.Cells(GRID_CUSTOM_FILTER_COL_PARM).Value), curDate) Then
                        curDate = DateTime.Now
                    End If

                    fToolStripControlHostCustomFilterDatePicker.SetDate(curDate)
                    fToolStripDropDownCustomFilterDatePicker.Show(fGridCustomFilter, New Point(cellBounds.Left, cellBounds.Bottom), System.Windows.Forms.ToolStripDropDownDirection.Right)
                Case GRID_CUSTOM_FILTER_COL_REMOVE
                    ' The removed row's condition disappears from the criteria only when OK or
                    ' Apply next rebuilds them.
                    fGridCustomFilter.Rows.RemoveAt(rowIndex)
                    SetButtonOKEnabled()
            End Select
        End Sub

        Private Sub fGridCustomFilter_CellMouseUp(ByVal sender As Object, ByVal e As iGCellMouseUpEventArgs) Handles fGridCustomFilter.CellMouseUp
            ' The cell under the release point is looked up again. The action runs only for the
            ' left button and only when that cell is the event's cell, so releasing the mouse
            ' elsewhere does nothing.
            Dim c As iGCell = fGridCustomFilter.Cells.FromPoint(e.MousePos.X, e.MousePos.Y)

            If c IsNot Nothing AndAlso e.Button = MouseButtons.Left AndAlso c.ColIndex = e.ColIndex AndAlso c.RowIndex = e.RowIndex Then
                GridCustomFilterColumnAction(e.ColIndex, e.RowIndex, c.Bounds)
            End If
        End Sub

        Private Sub fGridCustomFilter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fGridCustomFilter.KeyDown
            ' Space on the current condition cell triggers the same action as a click, giving
            ' keyboard access to the image columns.
            If e.KeyCode = Keys.Space Then
                Dim c As iGCell = fGridCustomFilter.CurCell
                If c IsNot Nothing Then
                    GridCustomFilterColumnAction(c.ColIndex, c.RowIndex, c.Bounds)
                End If
            End If
        End Sub

        Private Sub fGridCustomFilter_RequestEdit(ByVal sender As Object, ByVal e As iGRequestEditEventArgs) Handles fGridCustomFilter.RequestEdit
            ' start editing with the current text when Space is pressed
            If e.ColIndex = 1 AndAlso e.KeyChar = " "c Then
                ' Column 1 is the parameter column. Its editor starts with the existing text
                ' instead of a lone space.
                e.Text = fGridCustomFilter.Cells(e.RowIndex, e.ColIndex).Text
            End If
        End Sub

        ''' <summary>
        ''' Only columns 0, 2 and 3 have the foreground custom draw flag, so one of the three images
        ''' is always chosen. Column 0 looks up the image by the operator stored in the cell.
        ''' </summary>
        Private Sub fGridCustomFilter_CustomDrawCellForeground(ByVal sender As Object, ByVal e As iGCustomDrawCellEventArgs) Handles fGridCustomFilter.CustomDrawCellForeground
            Dim imageToDraw As Image = Nothing

            Select Case e.ColIndex
                Case 0
                    imageToDraw = fOperatorImages(DirectCast(fGridCustomFilter.Cells(e.RowIndex, e.ColIndex).Value, iGCustomFilterOperator))
                Case 2
                    imageToDraw = fImageCalendar
                Case 3
                    imageToDraw = fImageActionRemove
            End Select

            Dim aBounds As Rectangle = e.Bounds
            ' The rectangle is shrunk by the horizontal padding on every side, and the image is
            ' then centered vertically. For example, a 20-pixel-high cell becomes 16 pixels, and a
            ' 16-pixel image is drawn at offset (16 − 16) \ 2 = 0.
            aBounds.Inflate(-GRID_CUSTOM_FILTER_IMAGE_H_PADDING, -GRID_CUSTOM_FILTER_IMAGE_H_PADDING)
            e.Graphics.DrawImage(imageToDraw, aBounds.Left, aBounds.Top + (aBounds.Height - imageToDraw.Height) \ 2, _
                imageToDraw.Width, imageToDraw.Height)
        End Sub

        Private Sub fGridCustomFilter_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles fGridCustomFilter.GotFocus
            With fGridCustomFilter
                ' Gives the condition grid a current row when it gains focus, so Space and arrow
                ' keys act on row 0.
                If .Rows.Count > 0 AndAlso .CurRow Is Nothing Then .SetCurRow(0)
            End With
        End Sub

        ''' <summary>
        ''' Each condition column gets a two-line tip, and only while interface tips are switched
        ''' on.
        ''' </summary>
        Private Sub fGridCustomFilter_RequestCellToolTipText(ByVal sender As Object, ByVal e As iGRequestCellToolTipTextEventArgs) Handles fGridCustomFilter.RequestCellToolTipText
            If Not fToolStripMenuItemShowInterfaceTips.Checked Then
                Return
            End If

            Dim toolTips As iGUIStringsMainControlsToolTips = fAFM.UIStrings.MainControlsToolTips

            Select Case e.ColIndex
                Case GRID_CUSTOM_FILTER_COL_OP
                    e.Text = toolTips.CustomFilterOperatorLine1 & SpecialChars.CRLF & toolTips.CustomFilterOperatorLine2
                Case GRID_CUSTOM_FILTER_COL_PARM
                    e.Text = toolTips.CustomFilterParameterLine1 & SpecialChars.CRLF & toolTips.CustomFilterParameterLine2
                Case GRID_CUSTOM_FILTER_COL_DATEPICK
                    e.Text = toolTips.CustomFilterDatePickerLine1 & SpecialChars.CRLF & toolTips.CustomFilterDatePickerLine2
                Case GRID_CUSTOM_FILTER_COL_REMOVE
                    e.Text = toolTips.CustomFilterRemoveIconLine1 & SpecialChars.CRLF & toolTips.CustomFilterRemoveIconLine2
            End Select
        End Sub

        Private Sub fToolStripDropDownCustomFilterDatePicker_Opened(ByVal sender As Object, ByVal e As EventArgs) Handles fToolStripDropDownCustomFilterDatePicker.Opened
            ' While the calendar is open, the parent grid must not hide the filter box when it
            ' loses activation to the popup. Focus moves into the calendar so its LostFocus later
            ' closes the popup.
            fParentGrid.HideDropDownOnDeactivate = False
            DirectCast(Me.fToolStripDropDownCustomFilterDatePicker.Items(0), ToolStripControlHost).Control.Focus()
        End Sub

        Private Sub fToolStripControlHostCustomFilterDatePicker_DateSelected(ByVal sender As Object, ByVal e As DateRangeEventArgs) Handles fToolStripControlHostCustomFilterDatePicker.DateSelected
            ' The date is written as a short date string in the current culture, the same culture
            ' DateTime.TryParse uses when reading it back.
            fGridCustomFilter.CurRow.Cells(GRID_CUSTOM_FILTER_COL_PARM).Value = e.Start.ToString("d")
            fToolStripDropDownCustomFilterDatePicker.Close(ToolStripDropDownCloseReason.ItemClicked)
        End Sub

        Private Sub fToolStripControlHostCustomFilterDatePicker_MonthCalendarLostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles fToolStripControlHostCustomFilterDatePicker.MonthCalendarLostFocus
            ' The parent grid's deactivation behavior is restored and the popup closed. If focus
            ' did not return to the condition grid, it has left the box, so the whole filter box
            ' closes too.
            fParentGrid.HideDropDownOnDeactivate = True
            fToolStripDropDownCustomFilterDatePicker.Close(ToolStripDropDownCloseReason.CloseCalled)

            If Not fGridCustomFilter.Focused Then
                CloseFilterBox()
            End If
        End Sub

#End Region

#Region "Others"
        ''' <summary>
        ''' Applies the select-all state to every item row after row 0. Rows hidden by the search
        ''' are set as well. UpdateCurrentFilterCriteria later collects only the visible ones.
        ''' </summary>
        Private Sub CheckBoxSelectAll_CheckedChanged()
            Dim doCheck As Boolean = (Me.CheckBoxSelectAll = CheckState.Checked)

            fGridItemList.BeginUpdate()

            For Each c As iGCell In fGridItemList.Cols(GRID_ITEM_LIST_COL_CHK).Cells
                If c.RowIndex > 0 Then
                    c.Value = doCheck
                End If
            Next c

            fGridItemList.EndUpdate()
            SetButtonOKEnabled()
        End Sub

        ''' <summary>
        ''' Items with empty text, such as separators, are ignored. In edit mode the chosen operator
        ''' replaces the one in the current row. Otherwise a new row is added with the cursor on its
        ''' parameter. If all values are checked and no search is active, all values are unchecked
        ''' first: left checked, UpdateCurrentFilterCriteria would flag select-all, and IsEmpty
        ''' would then ignore the new condition. The layout is recomputed so the condition area
        ''' appears, and editing starts.
        ''' </summary>
        Private Sub fContextMenuStripCustomFilterOperators_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles fContextMenuStripCustomFilterOperators.ItemClicked
            If String.IsNullOrEmpty(e.ClickedItem.Text) Then
                Return
            End If

            If fEditCustomConditionOperator Then
                ' The menu item's Tag holds the iGCustomFilterOperator value set in
                ' ApplyUIStrings.
                fGridCustomFilter.Cells(fGridCustomFilter.CurCell.RowIndex, GRID_CUSTOM_FILTER_COL_OP).Value = e.ClickedItem.Tag
            Else
                Dim filterGrid As iGrid = fGridCustomFilter

                filterGrid.BeginUpdate()
                filterGrid.Rows.Add().Cells(GRID_CUSTOM_FILTER_COL_OP).Value = e.ClickedItem.Tag
                filterGrid.SetCurCell(fGridCustomFilter.Rows.Count - 1, GRID_CUSTOM_FILTER_COL_PARM)
                filterGrid.EndUpdate()

                If CheckBoxSelectAll = CheckState.Checked AndAlso String.IsNullOrEmpty(Me.fTextBoxSearch.Text) Then
                    CheckBoxSelectAll = CheckState.Unchecked
                    CheckBoxSelectAll_CheckedChanged()
                End If

                ' The resize handler is called directly because the container's size has not
                ' changed. Only the row count has, and that decides whether the condition area
                ' shows.
                fContainer_Resize(fContainer, EventArgs.Empty)

                With filterGrid
                    .Focus()
                    .RequestEditCurCell()
                End With

                SetButtonOKEnabled()
            End If
        End Sub

#End Region

#Region "Search Box Subclassing"

        ''' <summary>
        ''' Enter and Escape are not inserted into the search box. Accepting and closing are handled
        ''' by the container's command-key processing.
        ''' </summary>
        Private Sub fTextBoxSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fTextBoxSearch.KeyPress
            Select Case e.KeyChar
                Case Convert.ToChar(Keys.Enter), Convert.ToChar(Keys.Escape)
                    ' ignore these characters
                    e.Handled = True
            End Select
        End Sub

        Private Sub fTextBoxSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fTextBoxSearch.TextChanged
            ' Changes made by code, such as OnShowing clearing the text, are skipped. So is a list
            ' holding only the select-all row.
            If Me.fIgnoreSearchBoxTextChange OrElse fGridItemList.Rows.Count <= 1 Then
                Return
            End If

            ' Empty search text shows every item again and checks all of them. The select-all row
            ' is shown with its normal caption when at least one item exists and hidden otherwise.
            If String.IsNullOrEmpty(fTextBoxSearch.Text) Then
                ' no search text means no search, reset all filtered rows
                fGridItemList.BeginUpdate()
                fVisibleFilterItemCount = 0

                For Each r As iGRow In fGridItemList.Rows
                    If r.Index >= GRID_ITEM_LIST_SPECIAL_ROWS Then
                        r.Visible = True
                        r.Cells(GRID_ITEM_LIST_COL_CHK).Value = True
                        fVisibleFilterItemCount += 1
                    End If
                Next

                If fVisibleFilterItemCount = 0 Then
                    fGridItemList.Rows(GRID_ITEM_LIST_ROW_SELECT_ALL).Visible = False
                Else
                    fGridItemList.Rows(GRID_ITEM_LIST_ROW_SELECT_ALL).Visible = True
                    AdjustTextColWidth()
                    CheckBoxSelectAll = CheckState.Checked
                    fGridItemList.Cells(GRID_ITEM_LIST_ROW_SELECT_ALL, GRID_ITEM_LIST_COL_USER_TEXT).Value = fAFM.UIStrings.MainControlsTexts.CheckBoxSelectAll
                End If

                fGridItemList.EndUpdate()
                SetButtonOKEnabled()
            Else
                fGridItemList.BeginUpdate()
                fVisibleFilterItemCount = 0

                For Each r As iGRow In fGridItemList.Rows
                    If r.Index >= GRID_ITEM_LIST_SPECIAL_ROWS Then
                        ' Each item's display text is searched for the typed text, ignoring case
                        ' with the invariant culture. For example, "an" matches "Banana". Matching
                        ' rows are shown and checked. Other rows are hidden but keep their check
                        ' value.
                        Dim pos As Integer = CStr(r.Cells(GRID_ITEM_LIST_COL_USER_TEXT).Value).IndexOf(fTextBoxSearch.Text, StringComparison.InvariantCultureIgnoreCase)

                        If pos >= 0 Then
                            r.Visible = True
                            r.Cells(GRID_ITEM_LIST_COL_CHK).Value = True
                            fVisibleFilterItemCount = fVisibleFilterItemCount + 1
                        Else
                            r.Visible = False
                        End If
                    End If
                Next

                If fVisibleFilterItemCount = 0 Then
                    fGridItemList.Rows(GRID_ITEM_LIST_ROW_SELECT_ALL).Visible = False
                Else
                    fGridItemList.Rows(GRID_ITEM_LIST_ROW_SELECT_ALL).Visible = True
                    AdjustTextColWidth()
                    CheckBoxSelectAll = CheckState.Checked
                    ' The select-all row switches to its "select all search results" caption,
                    ' since it now acts only on the matching rows.
                    fGridItemList.Cells(GRID_ITEM_LIST_ROW_SELECT_ALL, GRID_ITEM_LIST_COL_USER_TEXT).Value = fAFM.UIStrings.MainControlsTexts.CheckBoxSelectAllSearchResults
                End If

                fGridItemList.EndUpdate()
                SetButtonOKEnabled()
            End If
        End Sub

#End Region

#Region "Auxiliary methods"

        ''' <summary>
        ''' Records the widest combo caption in pixels, measured with the combo's font.
        ''' fContainer_Resize uses it as the minimum drop-down width.
        ''' </summary>
        Private Sub CalcComboBoxConditionsOperatorMinDropDownWidth()
            fComboBoxConditionsOperatorMinDropDownWidth = 0

            With fComboBoxConditionsOperator
                For Each item As Object In .Items
                    fComboBoxConditionsOperatorMinDropDownWidth = Math.Max(fComboBoxConditionsOperatorMinDropDownWidth, _
                    TextRenderer.MeasureText(CStr(item), .Font).Width)
                Next
            End With
        End Sub

        ''' <summary>
        ''' Returns the resource name for an operator image. In right-to-left mode directional
        ''' operators swap pictures, greater with less and starts with ends, so mirrored icons read
        ''' correctly. The operator value itself is unchanged.
        ''' </summary>
        Private Function GetCustomFilterOpImageID(ByVal eOp As iGCustomFilterOperator) As String
            If fParentGrid.RightToLeft = System.Windows.Forms.RightToLeft.No Then
                Return eOp.ToString
            End If

            Select Case eOp
                Case iGCustomFilterOperator.GreaterThan
                    Return iGCustomFilterOperator.LessThan.ToString
                Case iGCustomFilterOperator.GreaterThanOrEqualTo
                    Return iGCustomFilterOperator.LessThanOrEqualTo.ToString
                Case iGCustomFilterOperator.LessThan
                    Return iGCustomFilterOperator.GreaterThan.ToString
                Case iGCustomFilterOperator.LessThanOrEqualTo
                    Return iGCustomFilterOperator.GreaterThanOrEqualTo.ToString
                Case iGCustomFilterOperator.StartsWith
                    Return iGCustomFilterOperator.EndsWith.ToString
                Case iGCustomFilterOperator.DoesNotStartWith
                    Return iGCustomFilterOperator.DoesNotEndWith.ToString
                Case iGCustomFilterOperator.EndsWith
                    Return iGCustomFilterOperator.StartsWith.ToString
                Case iGCustomFilterOperator.DoesNotEndWith
                    Return iGCustomFilterOperator.DoesNotStartWith.ToString
                Case Else
                    Return eOp.ToString
            End Select
        End Function

        ''' <summary>
        ''' One menu check drives the shared tooltip and the item tooltips of both strips.
        ''' </summary>
        Private Sub ActivateTooltips()
            Dim state As Boolean = Me.fToolStripMenuItemShowInterfaceTips.Checked
            fToolTip.Active = state
            Me.fToolStripOKCancel.ShowItemToolTips = state
            Me.fToolStripMain.ShowItemToolTips = state
        End Sub

#End Region

#Region "Properties"

        ''' <summary>
        ''' The select-all state lives in the check cell of row 0, which RepopulateFilterItems makes
        ''' three-state. Reading it casts the stored value to CheckState.
        ''' </summary>
        Private Property CheckBoxSelectAll As CheckState
            Get
                Return DirectCast(fGridItemList.Cells(GRID_ITEM_LIST_ROW_SELECT_ALL, GRID_ITEM_LIST_COL_CHK).Value, CheckState)
            End Get
            Set(ByVal value As CheckState)
                fGridItemList.Cells(GRID_ITEM_LIST_ROW_SELECT_ALL, GRID_ITEM_LIST_COL_CHK).Value = value
            End Set
        End Property

#End Region

#End Region

#Region "Methods"

#Region "Closing box"

        ''' <summary>
        ''' Ends the parent grid's column-header edit that hosts this box. The stored criteria are
        ''' not touched.
        ''' </summary>
        Private Sub CloseFilterBox()
            fParentGrid.CancelEditColHdr()
        End Sub

#End Region

#Region "Count Checked Items in Itemlist"

        ''' <summary>
        ''' Counts checked item rows, skipping row 0. Rows hidden by the search are counted too.
        ''' </summary>
        Private Function GetCheckedItemCount() As Integer
            Dim checkedItemsCount As Integer

            For Each c As iGCell In fGridItemList.Cols(GRID_ITEM_LIST_COL_CHK).Cells
                If c.RowIndex >= GRID_ITEM_LIST_SPECIAL_ROWS AndAlso CBool(c.Value) Then
                    checkedItemsCount = checkedItemsCount + 1
                End If
            Next

            Return checkedItemsCount
        End Function

#End Region

#Region "Text column width adjustment"

        ''' <summary>
        ''' The text column takes all of the cell area not used by the check column. The hidden
        ''' columns are left unsized.
        ''' </summary>
        Private Sub AdjustTextColWidth()
            fGridItemList.Cols(GRID_ITEM_LIST_COL_USER_TEXT).Width = fGridItemList.CellsAreaBounds.Width - fGridItemList.Cols(GRID_ITEM_LIST_COL_CHK).Width
        End Sub

#End Region

#Region "UpdateCurrentFilterCriteria()"

        ''' <summary>
        ''' Returns True for Nothing, for an empty string (the loop does not run) and for text made
        ''' only of white-space characters.
        ''' </summary>
        Private Function IsStringNullOrWhiteSpace(ByVal value As String) As Boolean
            If (value Is Nothing) Then
                Return True
            End If

            For i As Integer = 0 To value.Length - 1
                If Not (Char.IsWhiteSpace(value.Chars(i))) Then
                    Return False
                End If
            Next i

            Return True
        End Function

        ''' <summary>
        ''' Rebuilds fCurrentFilterCriteria from the controls. Select-all counts only when row 0 is
        ''' checked and every item row is visible. For example, with 10 values and a search showing
        ''' 4 checked ones, 4 ≠ 10, so only those 4 are stored. Conditions with a blank parameter
        ''' are dropped. SelectAllItems ends True when everything was selected or nothing partial
        ''' was collected.
        ''' </summary>
        Private Sub UpdateCurrentFilterCriteria()
            Dim partialCustomFilter As Boolean = False
            Dim selectAllItems As Boolean = (CheckBoxSelectAll = CheckState.Checked) AndAlso _
            (fVisibleFilterItemCount = (fGridItemList.Rows.Count - 1))

            ' clear SelectedItems
            For ti As Integer = 0 To cAFMValueTypesMax
                ' The dictionaries for all value types are cleared, so values from an earlier
                ' acceptance do not linger.
                fCurrentFilterCriteria.SelectedItems(ti).Clear()
            Next

            ' collect selected items
            If Not selectAllItems Then
                partialCustomFilter = True

                For Each r As iGRow In fGridItemList.Rows
                    ' Only visible, checked item rows are stored. The key is the raw filter text,
                    ' not the display caption, so a blank value is stored as its empty text rather
                    ' than the "blank" label. Each key goes into the dictionary of its value type,
                    ' with the sort value beside it.
                    If (r.Index >= GRID_ITEM_LIST_SPECIAL_ROWS) AndAlso (r.Visible) AndAlso CBool(r.Cells(GRID_ITEM_LIST_COL_CHK).Value) Then
                        Dim valueType As iGAFMValueType = CType(r.Cells(GRID_ITEM_LIST_COL_VALUE_TYPE).Value, iGAFMValueType)
                        fCurrentFilterCriteria.SelectedItems(valueType).Add(CStr(r.Cells(GRID_ITEM_LIST_COL_FILTER_TEXT).Value), r.Cells(GRID_ITEM_LIST_COL_VALUE_SORT).Value)
                    End If
                Next
            End If

            ' then filter by custom conditions
            fCurrentFilterCriteria.CustomFilterConditions.Clear()
            ' Each parameter is parsed once into every form it can take, so later comparisons can
            ' choose the form matching each cell's type. For example, "3.5" fails as Long but
            ' succeeds as Decimal, Single and Double.
            For Each r As iGRow In fGridCustomFilter.Rows
                Dim opField As iGCustomFilterOperator = DirectCast(r.Cells(GRID_CUSTOM_FILTER_COL_OP).Value, iGCustomFilterOperator)
                Dim parmField As String = CStr(r.Cells(GRID_CUSTOM_FILTER_COL_PARM).Value)

                If Not IsStringNullOrWhiteSpace(parmField) Then
                    Dim singleRuleCondition As New iGCustomFilterCondition()
                    singleRuleCondition.FilterOp = opField
                    singleRuleCondition.FilterParm = parmField
                    Dim longParm As Long
                    If Long.TryParse(parmField, longParm) Then singleRuleCondition.FilterParmAsLong = New Nullable(Of Long)(longParm)
                    Dim decimalParm As Decimal
                    If Decimal.TryParse(parmField, decimalParm) Then singleRuleCondition.FilterParmAsDecimal = New Nullable(Of Decimal)(decimalParm)
                    Dim singleParm As Single
                    If Single.TryParse(parmField, singleParm) Then singleRuleCondition.FilterParmAsSingle = New Nullable(Of Single)(singleParm)
                    Dim doubleParm As Double
                    If Double.TryParse(parmField, doubleParm) Then singleRuleCondition.FilterParmAsDouble = New Nullable(Of Double)(doubleParm)
                    Dim dateParm As DateTime
                    If DateTime.TryParse(parmField, dateParm) Then singleRuleCondition.FilterParmAsDate = New Nullable(Of DateTime)(dateParm)
                    fCurrentFilterCriteria.CustomFilterConditions.Add(singleRuleCondition)
                    partialCustomFilter = True
                End If
            Next

            ' also get custom filter union mode
            Select Case fComboBoxConditionsOperator.SelectedIndex
                ' Index 0 means all conditions must hold and index 1 means at least one must. With
                ' no selection, the previous operator stays.
                Case 0
                    fCurrentFilterCriteria.CustomFilterOperator = iGRuleUnionOperator.And
                Case 1
                    fCurrentFilterCriteria.CustomFilterOperator = iGRuleUnionOperator.Or
            End Select

            ' When select-all applies, SelectAllItems is True even if conditions exist, and
            ' IsEmpty then reports the column as unfiltered. This is why adding a condition
            ' unchecks all values.
            fCurrentFilterCriteria.SelectAllItems = selectAllItems OrElse (Not partialCustomFilter)
        End Sub

        ''' <summary>
        ''' Rebuilds the condition rows from the stored criteria. Only the operator and parameter
        ''' text are shown. The parsed forms are recomputed on the next OK or Apply.
        ''' </summary>
        Private Sub RepopulateCustomFilterGrid()
            fGridCustomFilter.BeginUpdate()
            fGridCustomFilter.Rows.Clear()

            For Each condiSet As iGCustomFilterCondition In Me.fCurrentFilterCriteria.CustomFilterConditions
                Dim r As iGRow = fGridCustomFilter.Rows.Add()
                r.Cells(GRID_CUSTOM_FILTER_COL_OP).Value = condiSet.FilterOp
                r.Cells(GRID_CUSTOM_FILTER_COL_PARM).Value = condiSet.FilterParm
            Next

            fGridCustomFilter.EndUpdate()
        End Sub

        ''' <summary>
        ''' Selects the combo entry for the stored union operator, using the same index mapping
        ''' UpdateCurrentFilterCriteria reads.
        ''' </summary>
        Private Sub DisplayCustomConditionsOperator()
            Select Case fCurrentFilterCriteria.CustomFilterOperator
                Case iGRuleUnionOperator.And
                    fComboBoxConditionsOperator.SelectedIndex = 0
                Case iGRuleUnionOperator.Or
                    fComboBoxConditionsOperator.SelectedIndex = 1
            End Select
        End Sub

#End Region

        ''' <summary>
        ''' Sets row 0 from the checked count. None gives Unchecked, all item rows give Checked,
        ''' anything between gives Indeterminate. For example, 3 of 5 checked gives Indeterminate.
        ''' </summary>
        Private Sub RefreshSelectAllStatus()
            Dim curCheckedItemsCount As Integer = GetCheckedItemCount()

            If curCheckedItemsCount = 0 Then
                CheckBoxSelectAll = CheckState.Unchecked
            ElseIf curCheckedItemsCount = (fGridItemList.Rows.Count - 1) Then
                CheckBoxSelectAll = CheckState.Checked
            Else
                CheckBoxSelectAll = CheckState.Indeterminate
            End If
        End Sub

        ''' <summary>
        ''' OK is enabled when at least one visible value exists and not all values are unchecked,
        ''' or when any condition row exists, even one with a blank parameter.
        ''' </summary>
        Private Sub SetButtonOKEnabled()
            Dim fiEnabled As Boolean = (fVisibleFilterItemCount > 0) AndAlso (Me.CheckBoxSelectAll <> CheckState.Unchecked)
            Dim ccEnabled As Boolean = (fGridCustomFilter.Rows.Count > 0)
            fToolStripButtonOK.Enabled = fiEnabled OrElse ccEnabled
        End Sub

        ''' <summary>
        ''' Tells whether a row passes the filters of every column except the excluded one. Columns
        ''' with no criteria entry are skipped. The item list therefore shows only values reachable
        ''' under the other columns' filters.
        ''' </summary>
        Private Function IsRowVisibleByOtherFilters(ByVal rowIndex As Integer, ByVal colIndexExclude As Integer, ByVal definedColFilters As iGFilterCriteria()) As Boolean
            For Each col As iGCol In fParentGrid.Cols
                If col.Index <> colIndexExclude Then
                    Dim colFilterCriteria As iGFilterCriteria = definedColFilters(col.Index)

                    If (colFilterCriteria IsNot Nothing) AndAlso (Not fAFM.DoesCellMeetFilter(rowIndex, col.Index, colFilterCriteria)) Then
                        Return False
                    End If
                End If
            Next

            Return True
        End Function

        ''' <summary>
        ''' Fills the item list for the column whose header is current. First the other columns'
        ''' active criteria are gathered. Then the distinct texts of this column's cells are
        ''' collected from rows those criteria let through. Values selected earlier are re-checked,
        ''' and missing ones may be kept as "absent". Finally the rows are written grouped by value
        ''' type.
        ''' </summary>
        Private Sub RepopulateFilterItems()
            ' first get all filter criteria for not processed columns

            Dim maxColIndex As Integer = fParentGrid.Cols.Count - 1
            ' One slot per grid column. Slots stay Nothing for columns without a box or with empty
            ' criteria, so IsRowVisibleByOtherFilters skips them.
            Dim filterCriteriaByOtherCols(maxColIndex) As iGFilterCriteria

            For col As Integer = 0 To maxColIndex
                Dim fCriteria As iGFilterCriteria = fAFM.GetColFilterCriteria(col)

                If (fCriteria IsNot Nothing) AndAlso Not fCriteria.IsEmpty Then
                    filterCriteriaByOtherCols(col) = fCriteria
                End If
            Next

            ' When this column currently selects everything, every collected value starts checked.
            ' Otherwise values start unchecked and are checked only if found in SelectedItems
            ' below.
            Dim absentItemsAreChecked As Boolean = fCurrentFilterCriteria.SelectAllItems

            ' SortedDictionary is sorted by key
            ' key is item text: dictionary item text -> (check state, sort value)
            Dim checkedAndAbsentFilterItemsByType(cAFMValueTypesMax) As SortedDictionary(Of String, FilterItem)

            For ti As Integer = 0 To cAFMValueTypesMax
                ' One dictionary per value type, using the same case-insensitive current-culture
                ' comparer as iGFilterCriteria. Texts differing only in case share one entry, and
                ' the first one seen is kept.
                checkedAndAbsentFilterItemsByType(ti) = New SortedDictionary(Of String, FilterItem)(StringComparer.CurrentCultureIgnoreCase)
            Next

            ' process data

            Dim processedColIndex As Integer = fParentGrid.CurColHdr.ColIndex

            ' The processed column is the one whose header drop-down is current, so this must run
            ' while the grid is showing this box's header.
            For Each c As iGCell In fParentGrid.Cols(processedColIndex).Cells
                ' A cell counts only when its row is a normal row, lies outside the frozen area
                ' unless ProcessFrozenRows is on, and passes the other columns' filters.
                If (fAFM.ProcessFrozenRows OrElse (c.RowIndex >= fParentGrid.FrozenArea.RowCount)) AndAlso (fParentGrid.Rows(c.RowIndex).Type = iGRowType.Normal) AndAlso (IsRowVisibleByOtherFilters(c.RowIndex, processedColIndex, filterCriteriaByOtherCols)) Then
                    Select Case c.EffectiveType
                        Case iGCellType.Text
                            Dim filterText As String = c.Text
                            Dim valueType As iGAFMValueType = fAFM.GetCellValueAFMType(c.Value)
                            Dim checkedAndAbsentFilterItems As SortedDictionary(Of String, FilterItem) = checkedAndAbsentFilterItemsByType(valueType)

                            If Not checkedAndAbsentFilterItems.ContainsKey(filterText) Then
                                ' Text values sort by their text. Number and date values keep the
                                ' raw cell value, so they sort numerically or chronologically.
                                checkedAndAbsentFilterItems.Add(filterText, New FilterItem() With {.ValueToSort = If(valueType = iGAFMValueType.Text, filterText, c.Value), .IsChecked = absentItemsAreChecked})
                            End If
                        Case iGCellType.Check
                            ' Check cells are keyed by their localized state text and go to type
                            ' slot 0, the Check entry of iGAFMValueType.
                            Dim filterText As String = fAFM.GetCheckBoxStatusStr(c)
                            Dim checkedAndAbsentFilterItems As SortedDictionary(Of String, FilterItem) = checkedAndAbsentFilterItemsByType(0)

                            If Not checkedAndAbsentFilterItems.ContainsKey(filterText) Then
                                checkedAndAbsentFilterItems.Add(filterText, New FilterItem() With {.ValueToSort = filterText, .IsChecked = absentItemsAreChecked})
                            End If
                    End Select
                End If
            Next

            ' process "absent checked" values for the processed column only

            If Not absentItemsAreChecked Then
                ' Skipped when select-all applies. Otherwise each stored value of every type is
                ' looked up. A value still present is marked checked, which works because
                ' FilterItem is a class and the dictionary holds a reference. A missing value is
                ' added as checked and absent only when KeepAbsentCheckedItems is on, carrying its
                ' stored sort value.
                For ti As Integer = 0 To cAFMValueTypesMax
                    For Each kv As KeyValuePair(Of String, Object) In fCurrentFilterCriteria.SelectedItems(ti)
                        Dim itemPresentButChecked As FilterItem = Nothing

                        If checkedAndAbsentFilterItemsByType(ti).TryGetValue(kv.Key, itemPresentButChecked) Then
                            ' if the item is present in the table, ensure it's checked
                            itemPresentButChecked.IsChecked = True
                        ElseIf fAFM.KeepAbsentCheckedItems Then
                            ' if the item is not present in the table, add it if required
                            checkedAndAbsentFilterItemsByType(ti).Add(kv.Key, New FilterItem() With {.ValueToSort = kv.Value, .IsChecked = True, .IsAbsent = True})
                        End If
                    Next
                Next
            End If

            ' refresh grid item list by sorted items

            With fGridItemList
                .BeginUpdate()
                .Rows.Clear()
                ' The select-all row is rebuilt first so it stays at index 0. Its check cell is
                ' three-state so it can show Indeterminate.
                With .Rows.Add()
                    .Cells(GRID_ITEM_LIST_COL_CHK).TypeFlags = iGCellTypeFlags.ThreeState
                    .Cells(GRID_ITEM_LIST_COL_USER_TEXT).Value = fAFM.UIStrings.MainControlsTexts.CheckBoxSelectAll
                End With

                ' Value types are written in enum order: check states, then text, numbers and
                ' dates.
                For ti As Integer = 0 To cAFMValueTypesMax
                    ' filter strings pairs are sorted differently for different value types
                    Dim orderedFilterItems As List(Of KeyValuePair(Of String, FilterItem)) = New List(Of KeyValuePair(Of String, FilterItem))(checkedAndAbsentFilterItemsByType(ti))

                    ' text items are already sorted by the dictionary
                    If (ti <> iGAFMValueType.Text) Then
                        ' Text items keep the dictionary's case-insensitive order. The other types
                        ' are reordered by their sort values.
                        orderedFilterItems.Sort(AddressOf CompareFilterItemsByValuesToSort)
                    End If

                    For Each kv As KeyValuePair(Of String, FilterItem) In orderedFilterItems
                        AddItem(CType(ti, iGAFMValueType), kv.Key, kv.Value.IsChecked, kv.Value.IsAbsent, kv.Value.ValueToSort)
                    Next
                Next

                ' Every item row is visible right after a rebuild, so the visible count is all
                ' rows except row 0. Hiding row 0 when this is zero lets the background message
                ' show.
                fVisibleFilterItemCount = .Rows.Count - 1
                .Rows(GRID_ITEM_LIST_ROW_SELECT_ALL).Visible = (fVisibleFilterItemCount > 0)
                .EndUpdate()
            End With

            AdjustTextColWidth()
        End Sub

        ''' <summary>
        ''' Orders two items by their sort values. Values of the same runtime type use that type's
        ''' own comparison. Different types are both converted to Double. For example, an Integer 5
        ''' against a Double 2.5 compares 5.0 with 2.5 and returns a positive result.
        ''' </summary>
        Private Shared Function CompareFilterItemsByValuesToSort(ByVal itemX As KeyValuePair(Of String, FilterItem), _
        ByVal itemY As KeyValuePair(Of String, FilterItem)) As Integer
            Dim valueToSortX As Object = itemX.Value.ValueToSort
            Dim valueToSortY As Object = itemY.Value.ValueToSort
            Dim xType As Type = valueToSortX.GetType()
            Dim yType As Type = valueToSortY.GetType()

            If xType IsNot yType Then
                ' values with different types can be text or numbers or both
                Dim xDouble As Double = Convert.ToDouble(valueToSortX)
                Dim yDouble As Double = Convert.ToDouble(valueToSortY)
                Return xDouble.CompareTo(yDouble)
            Else
                Dim xComparable As IComparable = TryCast(valueToSortX, IComparable)
                Dim yComparable As IComparable = TryCast(valueToSortY, IComparable)
                Return xComparable.CompareTo(yComparable)
            End If
        End Function

        ''' <summary>
        ''' Mutable holder for one collected value. It is a class so entries in the dictionaries can
        ''' be updated in place.
        ''' </summary>
        Private Class FilterItem
            Public ValueToSort As Object
            Public IsChecked As Boolean
            Public IsAbsent As Boolean = False
        End Class

        ''' <summary>
        ''' Appends one item row. Absent values get the italic style and the "absent" suffix, and
        ''' empty values show the blank-item label. Column 2 always stores the original text, so
        ''' lookups and SelectedItems keys match the cell text and not the caption.
        ''' </summary>
        Private Sub AddItem(ByVal valueType As iGAFMValueType, ByVal userText As String, ByVal isChecked As Boolean, _
        ByVal isAbsent As Boolean, ByVal realValue As Object)
            Dim r As iGRow = fGridItemList.Rows.Add()
            r.Cells(GRID_ITEM_LIST_COL_CHK).Value = isChecked

            If isAbsent Then
                r.Cells(GRID_ITEM_LIST_COL_USER_TEXT).Style = fAbsentItemCellStyle
                r.Cells(GRID_ITEM_LIST_COL_USER_TEXT).Value = userText & " " & fAFM.fUIStrings.ItemList.AbsentItemAddition
            ElseIf String.IsNullOrEmpty(userText) Then
                r.Cells(GRID_ITEM_LIST_COL_USER_TEXT).Value = fAFM.fUIStrings.ItemList.BlankItem
            Else
                r.Cells(GRID_ITEM_LIST_COL_USER_TEXT).Value = userText
            End If

            r.Cells(GRID_ITEM_LIST_COL_FILTER_TEXT).Value = userText
            r.Cells(GRID_ITEM_LIST_COL_VALUE_TYPE).Value = valueType
            r.Cells(GRID_ITEM_LIST_COL_VALUE_SORT).Value = realValue
        End Sub

#End Region

#Region "Properties"

        ''' <summary>
        ''' Exposes the criteria object itself. The manager reads it when filtering and replaces it
        ''' through SetColFilterCriteria and the string property.
        ''' </summary>
        Friend Property FilterCriteria As iGFilterCriteria
            Get
                Return fCurrentFilterCriteria
            End Get
            Set(ByVal value As iGFilterCriteria)
                fCurrentFilterCriteria = value
            End Set
        End Property

#End Region

#Region "Filter box settings applying methods"

        ''' <summary>
        ''' Copies the manager's filter box colors onto the container, both grids and the search
        ''' box, including the selection colors for focused and unfocused states.
        ''' </summary>
        Friend Sub ApplyMainColorSettings()
            With fAFM.FilterBoxColors
                fContainer.BackColor = .BackColor
                fContainer.ForeColor = .ForeColor

                fGridItemList.BackColor = .ItemBackColor
                fGridItemList.ForeColor = .ItemForeColor
                fGridCustomFilter.BackColor = .ItemBackColor
                fGridCustomFilter.ForeColor = .ItemForeColor

                fTextBoxSearch.BackColor = .ItemBackColor
                fTextBoxSearch.ForeColor = .ItemForeColor
                fTextBoxSearch.WatermarkColor = .SearchBoxWatermarkColor

                fGridItemList.SelCellsBackColor = .SelItemBackColor
                fGridItemList.SelCellsForeColor = .SelItemForeColor
                fGridCustomFilter.SelCellsBackColor = .SelItemBackColor
                fGridCustomFilter.SelCellsForeColor = .SelItemForeColor

                fGridItemList.SelCellsBackColorNoFocus = .SelItemBackColorNoFocus
                fGridItemList.SelCellsForeColorNoFocus = .SelItemForeColorNoFocus
                fGridCustomFilter.SelCellsBackColorNoFocus = .SelItemBackColorNoFocus
                fGridCustomFilter.SelCellsForeColorNoFocus = .SelItemForeColorNoFocus
            End With
        End Sub

        ''' <summary>
        ''' All three strips share the manager's renderer. RecreateToolStripRenderer makes a new
        ''' one, so this must run again for boxes to pick it up.
        ''' </summary>
        Friend Sub ApplyToolStripColorSettings()
            Me.fToolStripMain.Renderer = fAFM.fNoBorderToolStripRenderer
            Me.fToolStripOKCancel.Renderer = fAFM.fNoBorderToolStripRenderer
            Me.fContextMenuStripCustomFilterOperators.Renderer = fAFM.fNoBorderToolStripRenderer
        End Sub

        ''' <summary>
        ''' Applies the manager's font to every control and then sizes the container. The width is
        ''' 30 plus the preferred width of each main-strip item. The height stacks the main strip,
        ''' search box and sixteen list rows plus 2, the OK strip and four paddings. For example,
        ''' with a 25-pixel strip, a 20-pixel box and 18-pixel rows: 25 + 4 + 20 + 4 + 288 + 2 + 4 +
        ''' 25 + 4 = 376.
        ''' </summary>
        Friend Sub ApplyFontSettingsAndAutoSize()
            fContainer.Font = fAFM.FilterBoxFont
            fTextBoxSearch.Font = fAFM.FilterBoxFont
            fGridItemList.Font = fAFM.FilterBoxFont
            fComboBoxConditionsOperator.Font = fAFM.FilterBoxFont
            fGridCustomFilter.Font = fAFM.FilterBoxFont
            fToolStripMain.Font = fAFM.FilterBoxFont
            fToolStripOKCancel.Font = fAFM.FilterBoxFont
            fContextMenuStripCustomFilterOperators.Font = fAFM.FilterBoxFont
            fToolStripControlHostCustomFilterDatePicker.SetFont(fAFM.FilterBoxFont)

            ' The old italic font is released before the new one is created from the list's
            ' current font.
            Me.DisposeAbsentItemCellStyleFont()
            fAbsentItemCellStyle.Font = New Font(fGridItemList.Font, FontStyle.Italic)

            fGridItemList.DefaultRow.Height = fGridItemList.GetPreferredRowHeight(True, False)
            ' Condition rows are at least tall enough for the calendar image plus 1 pixel of
            ' padding above and below, and 1 pixel more.
            fGridCustomFilter.DefaultRow.Height = Math.Max(fGridCustomFilter.GetPreferredRowHeight(True, False), fImageCalendar.Height + 2 * GRID_CUSTOM_FILTER_IMAGE_V_PADDING + 1)
            CalcComboBoxConditionsOperatorMinDropDownWidth()

            ' set fixed width and height
            Dim w As Integer = 30   ' minimum width
            Dim h As Integer

            For Each t As ToolStripItem In fToolStripMain.Items
                w += t.GetPreferredSize(Size.Empty).Width
            Next

            h = (fToolStripMain.Height + CONTAINER_PADDING + fTextBoxSearch.Height + CONTAINER_PADDING + _
            fGridItemList.DefaultRow.Height * 16 + 2 + CONTAINER_PADDING + _
            Me.fToolStripOKCancel.Height + CONTAINER_PADDING)

            fContainer.Size = New Size(w, h)
        End Sub

        ''' <summary>
        ''' Pushes localized texts and tooltips onto every control and rebuilds the operator menu.
        ''' It can run again whenever the manager's strings change.
        ''' </summary>
        Friend Sub ApplyUIStrings()
            With Me.fAFM.UIStrings
                ' search box

                fTextBoxSearch.WatermarkText = .MainControlsTexts.SearchBoxWatermark
                fToolTip.SetToolTip(fTextBoxSearch, .MainControlsToolTips.SearchBox)

                ' item list

                fGridItemList.UIStrings.SearchWindowLabelNext = .MainControlsTexts.ItemListHintNext
                fGridItemList.UIStrings.SearchWindowLabelPrev = .MainControlsTexts.ItemListHintPrev
                fToolTip.SetToolTip(fGridItemList, .MainControlsToolTips.ItemListLine1 & SpecialChars.CRLF & .MainControlsToolTips.ItemListLine2)

                ' tool strips

                fToolStripButtonOK.Text = .MainControlsTexts.ButtonOK
                fToolStripButtonOK.ToolTipText = .MainControlsToolTips.ButtonOK

                fToolStripButtonCancel.Text = .MainControlsTexts.ButtonCancel
                fToolStripButtonCancel.ToolTipText = .MainControlsToolTips.ButtonCancel

                fToolStripButtonApply.Text = .MainControlsTexts.ButtonApply
                fToolStripButtonApply.ToolTipText = .MainControlsToolTips.ButtonApply

                fToolStripMenuItemClearColumnFilter.Text = .MainControlsTexts.MenuItemClearColumnFilter
                fToolStripMenuItemClearGridFilter.Text = .MainControlsTexts.MenuItemClearGridFilter

                fToolStripDropDownButtonClear.Text = .MainControlsTexts.DropDownButtonClear
                fToolStripDropDownButtonClear.ToolTipText = .MainControlsToolTips.DropDownButtonClear

                fToolStripMenuItemSaveGridFilter.Text = .MainControlsTexts.MenuItemSaveGridFilter
                fToolStripMenuItemRestoreGridFilter.Text = .MainControlsTexts.MenuItemRestoreGridFilter
                fToolStripMenuItemKeepAbsentCheckedItems.Text = .MainControlsTexts.MenuItemKeepAbsentCheckedItems
                fToolStripMenuItemReapplyFilterAfterEditing.Text = .MainControlsTexts.MenuItemReapplyFilterAfterEditing
                fToolStripMenuItemShowInterfaceTips.Text = .MainControlsTexts.MenuItemShowInterfaceTips

                fToolStripDropDownButtonTools.Text = .MainControlsTexts.DropDownButtonTools
                fToolStripDropDownButtonTools.ToolTipText = .MainControlsToolTips.DropDownButtonTools

                fToolStripDropDownButtonMoreFilters.Text = .MainControlsTexts.DropDownButtonMoreFilters
                fToolStripDropDownButtonMoreFilters.ToolTipText = .MainControlsToolTips.DropDownButtonMoreFilters

                ' custom filter operator

                fComboBoxConditionsOperator.Items(0) = .MainControlsTexts.CustomConditionsAllTrue
                fComboBoxConditionsOperator.Items(1) = .MainControlsTexts.CustomConditionsAtLeastOneTrue
                ' The captions have just changed, so the minimum drop-down width is measured
                ' again.
                CalcComboBoxConditionsOperatorMinDropDownWidth()
                fToolTip.SetToolTip(fComboBoxConditionsOperator, fAFM.UIStrings.MainControlsToolTips.ComboBoxCustomConditionsUnion)

                ' custom filter context operator menu

                With fContextMenuStripCustomFilterOperators
                    ' The operator menu is rebuilt from scratch in enum order. A separator follows
                    ' every odd index except the last. With twelve operators, separators follow
                    ' indexes 1, 3, 5, 7 and 9, pairing each operator with its negation.
                    .Items.Clear()
                    Dim operatorCount As Integer = [Enum].GetValues(GetType(iGCustomFilterOperator)).Length - 1

                    For i As Integer = 0 To operatorCount
                        Dim op As iGCustomFilterOperator = CType(i, iGCustomFilterOperator)
                        ' Menu texts keep their keyboard cue. The Tag stores the operator for
                        ' ItemClicked.
                        .Items.Add(fAFM.GetCustomFilterOpText(op, True), fOperatorImages(op)).Tag = op
                        If (i Mod 2 = 1) AndAlso i <> operatorCount Then .Items.Add(iGDropDownFilterBox.MENU_STRIP_SEPARATOR_ITEM)
                    Next
                End With
            End With
        End Sub

#End Region

#Region "iGDropDownFilterBox: IiGDropDownControl interface methods"

        ''' <summary>
        ''' Every call returns the same container, whatever grid, font or type is passed.
        ''' </summary>
        Public Function GetDropDownControl(ByVal grid As iGrid, ByVal font As System.Drawing.Font, ByVal interfaceType As System.Type) As System.Windows.Forms.Control Implements IiGDropDownControl.GetDropDownControl
            Return fContainer
        End Function

        Public ReadOnly Property AutoSubstitution As Boolean Implements IiGDropDownControl.AutoSubstitution
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property CloseButton As Boolean Implements IiGDropDownControl.CloseButton
            Get
                ' A close button is requested exactly when the title bar option is on.
                Return fAFM.FilterBoxTitleBar
            End Get
        End Property

        ''' <summary>
        ''' The grid does not commit anything when the box hides. Changes are applied only through
        ''' OK or Apply.
        ''' </summary>
        Public ReadOnly Property CommitOnHide As Boolean Implements IiGDropDownControl.CommitOnHide
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property ImageList As System.Windows.Forms.ImageList Implements IiGDropDownControl.ImageList
            Get
                Return Nothing
            End Get
        End Property

        ''' <summary>
        ''' Normally True. It reads False only while the Apply button reapplies the filter, so the
        ''' box stays open.
        ''' </summary>
        Public ReadOnly Property HideColHdrDropDown As Boolean Implements IiGDropDownControl.HideColHdrDropDown
            Get
                Return fHideColHdrDropDown
            End Get
        End Property

        Public ReadOnly Property Sizeable As Boolean Implements IiGDropDownControl.Sizeable
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property Text As String Implements IiGDropDownControl.Text
            Get
                If fAFM.FilterBoxTitleBar Then
                    ' The caption inserts the current column's header text into the localized
                    ' template. Without a title bar there is no caption.
                    Return String.Format(fAFM.UIStrings.MainControlsTexts.FilterBoxCaptionTemplate, fParentGrid.Cols(fParentGrid.CurColHdr.ColIndex).Text)
                Else
                    Return Nothing
                End If
            End Get
        End Property

        Public Sub SetTextRenderingHint(ByVal textRenderingHint As System.Drawing.Text.TextRenderingHint) Implements IiGDropDownControl.SetTextRenderingHint
            fGridItemList.TextRenderingHint = textRenderingHint
            fGridCustomFilter.TextRenderingHint = textRenderingHint
        End Sub

#Region "iGDropDownFilterBox: iiGDropDownControl ShowHide Related Methods & Variables"

        ''' <summary>
        ''' The parent grid's HideDropDownOnDeactivate value before the box opened, restored in
        ''' OnHide.
        ''' </summary>
        Private fSaveParentGridHideDropDownOnDeactivate As Boolean

        ''' <summary>
        ''' Prepares the box before it appears. The parent's deactivation setting is saved and
        ''' forced on, and the search text is cleared with TextChanged suppressed. The item list is
        ''' rebuilt and row 0 computed from it. The conditions and union operator are then restored.
        ''' Layout and the OK state follow, because both depend on those rows. The menu checks are
        ''' synchronized from the manager.
        ''' </summary>
        Public Sub OnShowing() Implements IiGDropDownControl.OnShowing
            fSaveParentGridHideDropDownOnDeactivate = fParentGrid.HideDropDownOnDeactivate
            fParentGrid.HideDropDownOnDeactivate = True
            fIgnoreSearchBoxTextChange = True
            fTextBoxSearch.Text = String.Empty
            fIgnoreSearchBoxTextChange = False
            RepopulateFilterItems()
            RefreshSelectAllStatus()
            RepopulateCustomFilterGrid()
            DisplayCustomConditionsOperator()

            fContainer_Resize(fContainer, EventArgs.Empty)
            SetButtonOKEnabled()

            fToolStripMenuItemKeepAbsentCheckedItems.Checked = fAFM.KeepAbsentCheckedItems
            fToolStripMenuItemReapplyFilterAfterEditing.Checked = fAFM.ReapplyFilterAfterEditing
            fToolStripMenuItemShowInterfaceTips.Checked = fAFM.ShowInterfaceTips
            ActivateTooltips()
        End Sub

        ''' <summary>
        ''' Once the box is visible, focus goes to the item list so keyboard use starts there.
        ''' </summary>
        Public Sub OnShow() Implements IiGDropDownControl.OnShow
            fComboBoxConditionsOperator.Invalidate()
            fGridItemList.Focus()
        End Sub

        ''' <summary>
        ''' Restores the parent grid's deactivation setting, closes any menus still open and raises
        ''' the manager's FilterBoxClosed event.
        ''' </summary>
        Public Sub OnHide() Implements IiGDropDownControl.OnHide
            fParentGrid.HideDropDownOnDeactivate = fSaveParentGridHideDropDownOnDeactivate
            fToolStripDropDownButtonClear.DropDown.Close(ToolStripDropDownCloseReason.ItemClicked)
            fContextMenuStripCustomFilterOperators.Close(ToolStripDropDownCloseReason.ItemClicked)
            fToolStripDropDownButtonTools.DropDown.Close(ToolStripDropDownCloseReason.ItemClicked)
            fAFM.OnFilterBoxClosed(EventArgs.Empty)
        End Sub

#End Region

        ''' <summary>
        ''' The grid sizes its drop-down from the container's current size, which
        ''' ApplyFontSettingsAndAutoSize sets.
        ''' </summary>
        Public ReadOnly Property Width As Integer Implements IiGDropDownControl.Width
            Get
                Return fContainer.Width
            End Get
        End Property

        Public ReadOnly Property Height As Integer Implements IiGDropDownControl.Height
            Get
                Return fContainer.Height
            End Get
        End Property

        ''' <summary>
        ''' The box is not a value list, so the item lookup members return no item, no value and no
        ''' image index.
        ''' </summary>
        Public Function GetItemByText(ByVal text As String) As Object Implements IiGDropDownControl.GetItemByText
            Return Nothing
        End Function

        Public Function GetItemByValue(ByVal value As Object, ByVal firstByOrder As Boolean) As Object Implements IiGDropDownControl.GetItemByValue
            Return Nothing
        End Function

        Public Function GetItemImageIndex(ByVal item As Object) As Integer Implements IiGDropDownControl.GetItemImageIndex
            Return -1
        End Function

        Public Function GetItemValue(ByVal item As Object) As Object Implements IiGDropDownControl.GetItemValue
            Return Nothing
        End Function

        Public Property SelectedItem As Object Implements IiGDropDownControl.SelectedItem
            Get
                Return Nothing
            End Get
            Set(ByVal value As Object)
                ' nothing
            End Set
        End Property

#End Region

        Private fParentGrid As iGrid
        Private fAFM As iGAutoFilterManager

        ''' <summary>
        ''' The criteria for this column. It is replaced by the Clear menu and by the FilterCriteria
        ''' setter, and rebuilt on OK or Apply.
        ''' </summary>
        Private fCurrentFilterCriteria As iGFilterCriteria

#Region "iGDropDownFilterBox: ShowHide Related Variables and methods"

        ''' <summary>
        ''' True when the operator menu was opened from an existing row's operator cell. False when
        ''' it was opened from the More Filters button to add a row.
        ''' </summary>
        Private fEditCustomConditionOperator As Boolean
        ''' <summary>
        ''' Number of item rows currently visible, excluding row 0. It decides the empty-list
        ''' message, whether row 0 shows, the OK state and the select-all test.
        ''' </summary>
        Private fVisibleFilterItemCount As Integer

        ' set while the search box text is changed by code
        Private fIgnoreSearchBoxTextChange As Boolean

#End Region

        ''' <summary>
        ''' Widest combo caption in pixels, used as the lower bound for the drop-down width.
        ''' </summary>
        Private fComboBoxConditionsOperatorMinDropDownWidth As Integer

        Private fHideColHdrDropDown As Boolean = True

        Private fDisposed As Boolean = False

#Region "Utilities"

        ''' <summary>
        ''' Raises BeforeItemClick on a mouse press over an item, before normal processing. The
        ''' handlers commit a pending condition edit before the item's Click runs.
        ''' </summary>
        Private Class AFMToolStrip
            Inherits ToolStrip

            Public Sub New()
                MyBase.New()
            End Sub

            Protected Overrides Sub OnMouseDown(ByVal mea As MouseEventArgs)
                If Me.GetItemAt(mea.Location) IsNot Nothing Then
                    RaiseEvent BeforeItemClick()
                End If

                MyBase.OnMouseDown(mea)
            End Sub

            Public Event BeforeItemClick()
        End Class

        ''' <summary>
        ''' Reports each command key through ProcessCmdKeyEvent and then lets normal processing
        ''' continue. The event does not mark the key as handled.
        ''' </summary>
        Private Class AFMContainerControl
            Inherits Control

            Public Sub New()
            End Sub

            Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
                RaiseEvent ProcessCmdKeyEvent(keyData)
                Return MyBase.ProcessCmdKey(msg, keyData)
            End Function

            Public Event ProcessCmdKeyEvent(ByVal keyData As Keys)
        End Class

        ''' <summary>
        ''' Text box that draws a hint over its client area while it holds no text.
        ''' </summary>
        Private Class AFMSearchTextBox
            Inherits TextBox

            Public WatermarkText As String
            Private fWatermarkColor As Color
            Private fWatermarkBrush As Brush
            Private fWatermarkFormat As New StringFormat()

            ''' <summary>
            ''' Each new color replaces the brush, releasing the previous one. The constructor sets
            ''' it once, so the brush exists before any painting.
            ''' </summary>
            Public WriteOnly Property WatermarkColor As Color
                Set(ByVal value As Color)
                    fWatermarkColor = value
                    If fWatermarkBrush IsNot Nothing Then fWatermarkBrush.Dispose()
                    fWatermarkBrush = New SolidBrush(fWatermarkColor)
                End Set
            End Property

            Protected Overrides Sub Dispose(ByVal disposing As Boolean)
                MyBase.Dispose(disposing)
                If disposing AndAlso fWatermarkBrush IsNot Nothing Then
                    fWatermarkBrush.Dispose()
                End If
            End Sub

            Public Sub New()
                WatermarkColor = SystemColors.GrayText
                fWatermarkFormat.LineAlignment = System.Drawing.StringAlignment.Center
            End Sub

            Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
                MyBase.WndProc(m)

                ' After the base window procedure has handled message 15, the hint text is drawn
                ' with the watermark brush, vertically centered, but only while the box is empty.
                If m.Msg = 15 AndAlso Me.Text.Length <= 0 Then
                    Using fGraphics As Graphics = Me.CreateGraphics
                        fGraphics.DrawString(WatermarkText, Me.Font, fWatermarkBrush, Me.ClientRectangle, fWatermarkFormat)
                    End Using
                End If
            End Sub
        End Class

        ''' <summary>
        ''' Hosts a MonthCalendar limited to one selected day. It re-raises the calendar's
        ''' DateSelected and LostFocus events with the host as sender, so the box can handle them
        ''' with Handles clauses.
        ''' </summary>
        Private Class AFMToolStripControlHostDatePicker
            Inherits ToolStripControlHost

            Public Sub New()
                MyBase.New(New MonthCalendar() With {.MaxSelectionCount = 1})
            End Sub

            Public Sub SetDate(ByVal selectedDate As DateTime)
                DirectCast(Me.Control, MonthCalendar).SelectionRange = New SelectionRange(selectedDate, selectedDate)
            End Sub

            Public Sub SetFont(ByVal font As Font)
                DirectCast(Me.Control, MonthCalendar).Font = font
            End Sub

            ''' <summary>
            ''' The handlers are attached when the host subscribes to its control and removed in the
            ''' matching unsubscribe override, so each subscribe is paired with an unsubscribe.
            ''' </summary>
            Protected Overrides Sub OnSubscribeControlEvents(ByVal c As Control)
                MyBase.OnSubscribeControlEvents(c)

                'Cast the base Control to the appropriate type
                Dim monCal As MonthCalendar = DirectCast(c, MonthCalendar)

                'Add event handlers for the events that you're interested
                AddHandler monCal.DateSelected, AddressOf HandleDateSelected
                AddHandler monCal.LostFocus, AddressOf HandleMonthCalendarLostFocus
            End Sub

            Protected Overrides Sub OnUnsubscribeControlEvents(ByVal c As Control)
                MyBase.OnUnsubscribeControlEvents(c)

                'Cast the base Control to the appropriate type
                Dim monCal As MonthCalendar = DirectCast(c, MonthCalendar)

                'Remove event handlers
                RemoveHandler monCal.DateSelected, AddressOf HandleDateSelected
                RemoveHandler monCal.LostFocus, AddressOf HandleMonthCalendarLostFocus
            End Sub

            Public Event DateSelected As DateRangeEventHandler
            Public Event MonthCalendarLostFocus As EventHandler

            Private Sub HandleDateSelected(ByVal sender As Object, ByVal e As DateRangeEventArgs)
                RaiseEvent DateSelected(Me, e)
            End Sub

            Private Sub HandleMonthCalendarLostFocus(ByVal sender As Object, ByVal e As EventArgs)
                RaiseEvent MonthCalendarLostFocus(Me, e)
            End Sub
        End Class

#End Region

    End Class ' iGDropDownFilterBox

#Region "Utilities"

    ''' <summary>
    ''' Professional renderer that skips the border of a strip whose parent is a control, such as
    ''' the strips inside the box. Strips without a parent, such as drop-downs, still get their
    ''' border.
    ''' </summary>
    Private Class AFMNoBorderToolStripRenderer
        Inherits ToolStripProfessionalRenderer

        Public Sub New(ByVal professionalColorTable As ProfessionalColorTable)
            MyBase.New(professionalColorTable)
        End Sub

        Protected Overrides Sub OnRenderToolStripBorder(ByVal e As System.Windows.Forms.ToolStripRenderEventArgs)
            If Not (TypeOf e.ToolStrip.Parent Is Control) Then
                MyBase.OnRenderToolStripBorder(e)
            End If
        End Sub
    End Class

#End Region ' Utilities

End Class ' iGAutoFilterManager

' end of file
