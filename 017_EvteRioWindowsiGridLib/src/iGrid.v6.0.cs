/*
 * Holds the selection, current-cell and focus settings of the iGrid control, and the initial
 * values of its storage, header, footer, grid-line and scrolling fields, then builds the control
 * in its constructor. Most appearance setters share one pattern: leave at once when the value is
 * unchanged, store the new value, and repaint only while fRedraw is true, either the whole control
 * or a narrower area through a helper. Colour properties pair a ShouldSerialize method, which
 * compares the field with its cDefault constant, with a Reset method that writes that constant
 * back. Row-mode and selection-mode setters also call AdjustSelectionOnModeChanged so the existing
 * selection is brought in line with the new mode. The constructor runs Initialize, which prepares
 * scroll bars, row header and data first, then the helper objects, control styles, colours and
 * system event hook.
 */
#region Using directives

using System;
using System.Drawing;
using System.Collections;
using System.ComponentModel;
using System.ComponentModel.Design.Serialization;
using System.Resources;
using System.Security.Permissions;
using System.Windows.Forms;
using Microsoft.Win32;

#endregion

namespace EvteRio.Windows.iGridLib {
#region iGrid

public partial class iGrid : Control, ISupportInitialize {

//=============================================================================

	#region UI

	#region Row/cell modes

	private void DoCurRowChanged() {
		// Passes EventArgs.Empty to the overridable OnCurRowChanged, so internal code raises
		// CurRowChanged without building an argument object and derived classes can still
		// intercept it.
		this.OnCurRowChanged(EventArgs.Empty);
	}
	/// <summary>
	/// Between the row selection and focusing modes. The default value is false.
	/// </summary>
    [Category("Behavior"), DefaultValue(false), Description("Determines whether to highlight the current cell in row mode.")]
    public bool RowModeHasCurCell {
        get { return fRowModeHasCurCell; }
        set {
            // Returning on an unchanged value keeps assignments of the same flag from causing a
            // repaint.
            if (fRowModeHasCurCell == value)
                return;
            fRowModeHasCurCell = value;
            // The flag only changes what is drawn in row mode, so the control is invalidated only
            // when redraw is on and fRowMode is set; in cell mode the new value is just stored.
            if (fRedraw)
                if (fRowMode)
                    Invalidate();
        }
    }
    /// <summary>
    /// Determines whether to select the invisible cells when selecting multiple cells (using a combination with the Shift key or mouse pressed move).
    /// </summary>
    [Category("Behavior"), DefaultValue(false), Description("Determines whether to select the invisible cells when selecting multiple cells (using a combination with the Shift key or mouse pressed move).")]
    public bool SelectInvisibleCells {
        get { return fSelectInvisibleCells; }
        // Unlike the appearance setters, this stores the flag with no equality check and no
        // repaint, because nothing drawn depends on it directly.
        set { fSelectInvisibleCells = value; }
    }
	/// <summary>
	/// A collection of capsulated selected cells.
	/// </summary>
    [Browsable(false)]
    public iGSelectedCellsCollection SelectedCells {
        get {
        // The wrapper over fSelectedCells is created on first read and kept in the field, so every
        // later read returns the same wrapper object.
        if (fSelectedCellsPublicCollection == null)
          fSelectedCellsPublicCollection = new iGSelectedCellsCollection(this, fSelectedCells);
		  return fSelectedCellsPublicCollection;
		}
	}
	/// <summary>
	/// A collection of the selected rows.
	/// </summary>
    [Browsable(false)]
    public iGSelectedRowsCollection SelectedRows {
        get {
        // Same lazy pattern as SelectedCells: one wrapper over fSelectedRows is built on first
        // read and reused afterwards.
        if (fSelectedRowsPublicCollection == null)
          fSelectedRowsPublicCollection = new iGSelectedRowsCollection(this, fSelectedRows);
		  return fSelectedRowsPublicCollection;
		}
	}
	/// <summary>
	/// Shows a focus rectangle around the current cell. The default value is true.
	/// </summary>
    [Category("Appearance"), DefaultValue(true), Description("Determines whether to display the focus rectangle.")]
    public bool FocusRect {
        get { return fFocusRect; }
        set {
            if (fFocusRect == value)
                return;
            fFocusRect = value;
			// Turning the focus rectangle on or off repaints through
			// InvalidateCurrentCellOrRowIfNecessary rather than the whole control, since only the
			// current cell or row shows it.
			InvalidateCurrentCellOrRowIfNecessary();
        }
    }
	/// <summary>
	/// 
	/// </summary>
    [Category("Appearance"), Description("The first color of the focus rectangle.")]
    public Color FocusRectColor1 {
        get { return fFocusRectColor1; }
        set {
            if (value == fFocusRectColor1)
                return;
			fFocusRectColor1 = value;
			// A new first focus colour only affects the current cell or row, so the narrow
			// invalidation helper is used.
			InvalidateCurrentCellOrRowIfNecessary();
        }
    }
	/// <summary>
	/// 
	/// </summary>
    [Category("Appearance"), Description("The second color of the focus rectangle.")]
    public Color FocusRectColor2 {
        get { return fFocusRectColor2; }
        set {
            if (value == fFocusRectColor2)
                return;
			fFocusRectColor2 = value;
			// Same narrow repaint as the first focus colour.
			InvalidateCurrentCellOrRowIfNecessary();
        }
    }
	/// <summary>
	/// Tells the designer to write FocusRectColor1 only when it differs from
	/// cDefaultFocusRectColor1; this plays the role a DefaultValue attribute has on the boolean
	/// properties.
	/// </summary>
	private bool ShouldSerializeFocusRectColor1() {
		return fFocusRectColor1 != cDefaultFocusRectColor1;
	}
	/// <summary>
	/// Same designer check for the second focus colour against cDefaultFocusRectColor2.
	/// </summary>
	private bool ShouldSerializeFocusRectColor2() {
		return fFocusRectColor2 != cDefaultFocusRectColor2;
	}
	/// <summary>
	/// 
	/// </summary>
	[Category("Appearance"), Description("The color of the text in the current cell."), TypeConverter("EvteRio.Windows.iGridLib.Design.iGColorEmptyAsNotSetConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0")]
	public Color CurCellForeColor {
		get { return fCurCellForeColor; }
		set {
			if (fCurCellForeColor == value)
				return;
			fCurCellForeColor = value;
			// The current-cell text colour repaints the whole control when redraw is on, not just
			// the current cell.
			if (fRedraw)
				Invalidate();
		}
	}
	/// <summary>
	/// 
	/// </summary>
	[Category("Appearance"), Description("The background color of the current cell."), TypeConverter("EvteRio.Windows.iGridLib.Design.iGColorEmptyAsNotSetConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0")]
	public Color CurCellBackColor {
		get { return fCurCellBackColor; }
		set {
			if (value == fCurCellBackColor)
				return;
			fCurCellBackColor = value;
			// The background colour uses the narrow helper, and only when redraw is on, unlike the
			// text colour above which invalidates everything.
			if (fRedraw)
				InvalidateCurrentCellOrRowIfNecessary();
		}
	}
    /// <summary>
    /// The four current-cell colour checks compare each field with its own cDefault constant; a
    /// field equal to its constant is left out of designer code.
    /// </summary>
    private bool ShouldSerializeCurCellBackColor() {
        return fCurCellBackColor != cDefaultCurCellBackColor;
    }
    private bool ShouldSerializeCurCellForeColor() {
		return fCurCellForeColor != cDefaultCurCellForeColor;
    }
    private bool ShouldSerializeCurCellBackColorNoFocus() {
        return fCurCellBackColorNoFocus != cDefaultCurCellBackColorNoFocus;
    }
    private bool ShouldSerializeCurCellForeColorNoFocus() {
		return fCurCellForeColorNoFocus != cDefaultCurCellForeColorNoFocus;
    }
	/// <summary>
	/// 
	/// </summary>
	[Category("Appearance"), Description("The color of the text in the current cell when the grid does not have focus."), TypeConverter("EvteRio.Windows.iGridLib.Design.iGColorEmptyAsNotSetConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0")]
	public Color CurCellForeColorNoFocus {
		get { return fCurCellForeColorNoFocus; }
		set {
			if (fCurCellForeColorNoFocus == value)
				return;
			fCurCellForeColorNoFocus = value;
			// The no-focus text colour repaints the whole control under fRedraw, matching
			// CurCellForeColor.
			if (fRedraw)
				Invalidate();
		}
	}
	/// <summary>
	/// 
	/// </summary>
	[Category("Appearance"), Description("The background color of the current cell when the grid does not have focus."), TypeConverter("EvteRio.Windows.iGridLib.Design.iGColorEmptyAsNotSetConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0")]
	public Color CurCellBackColorNoFocus {
		get { return fCurCellBackColorNoFocus; }
		set {
			if (value == fCurCellBackColorNoFocus)
				return;
			fCurCellBackColorNoFocus = value;
			// The no-focus background colour repaints only the current cell or row, matching
			// CurCellBackColor.
			if (fRedraw)
				InvalidateCurrentCellOrRowIfNecessary();
		}
	}
	/// <summary>
	/// 
	/// </summary>
    [Category("Appearance"), Description("The background color of the selected cells when the grid has focus.")]
    public Color SelCellsBackColor {
        get { return fSelCellsBackColor; }
        set {
            if (value == fSelCellsBackColor)
                return;
			fSelCellsBackColor = value;
			// The selected-cell colours from here on invalidate the whole control, as selected
			// cells may be spread anywhere in the visible area.
			if (fRedraw)
				Invalidate();
        }
    }
	/// <summary>
	/// 
	/// </summary>
    [Category("Appearance"), Description("The color of the text in the selected cells when the grid has focus."), TypeConverter("EvteRio.Windows.iGridLib.Design.iGColorEmptyAsNotSetConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0")]
    public Color SelCellsForeColor {
        get { return fSelCellsForeColor; }
        set {
            if (value == fSelCellsForeColor)
                return;
			fSelCellsForeColor = value;
			if (fRedraw)
				Invalidate();
        }
    }
	/// <summary>
	/// 
	/// </summary>
    [Category("Appearance"), Description("The color of the text in the selected cells when the grid does not have focus."), TypeConverter("EvteRio.Windows.iGridLib.Design.iGColorEmptyAsNotSetConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0")]
    public Color SelCellsForeColorNoFocus {
        get { return fSelCellsForeColorNoFocus; }
        set {
            if (value == fSelCellsForeColorNoFocus)
                return;
			fSelCellsForeColorNoFocus = value;
			if (fRedraw)
				Invalidate();
        }
    }
	/// <summary>
	/// 
	/// </summary>
    [Category("Appearance"), Description("The background color of the selected cells when the grid does not have focus.")]
    public Color SelCellsBackColorNoFocus {
        get { return fSelCellsBackColorNoFocus; }
        set {
            if (value == fSelCellsBackColorNoFocus)
                return;
			fSelCellsBackColorNoFocus = value;
			if (fRedraw)
				Invalidate();
        }
    }
	/// <summary>
	/// 
	/// </summary>
	[Category("Appearance"), Description("The background color of the selected rows when the grid has focus."), TypeConverter("EvteRio.Windows.iGridLib.Design.iGColorEmptyAsNotSetConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0")]
	public Color SelRowsBackColor {
		get { return fSelRowsBackColor; }
		set {
			if (value == fSelRowsBackColor)
				return;
			fSelRowsBackColor = value;
			if (fRedraw)
				Invalidate();
		}
	}
	/// <summary>
	/// 
	/// </summary>
	[Category("Appearance"), Description("The color of the text in the selected rows when the grid has focus."), TypeConverter("EvteRio.Windows.iGridLib.Design.iGColorEmptyAsNotSetConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0")]
	public Color SelRowsForeColor {
		get { return fSelRowsForeColor; }
		set {
			if (value == fSelRowsForeColor)
				return;
			fSelRowsForeColor = value;
			if (fRedraw)
				Invalidate();
		}
	}
	/// <summary>
	/// 
	/// </summary>
	[Category("Appearance"), Description("The color of the text in the selected rows when the grid does not have focus."), TypeConverter("EvteRio.Windows.iGridLib.Design.iGColorEmptyAsNotSetConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0")]
	public Color SelRowsForeColorNoFocus {
		get { return fSelRowsForeColorNoFocus; }
		set {
			if (value == fSelRowsForeColorNoFocus)
				return;
			fSelRowsForeColorNoFocus = value;
			if (fRedraw)
				Invalidate();
		}
	}
	/// <summary>
	/// 
	/// </summary>
	[Category("Appearance"), Description("The background color of the selected rows when the grid does not have focus."), TypeConverter("EvteRio.Windows.iGridLib.Design.iGColorEmptyAsNotSetConverter, EvteRio.Windows.iGridLib.iGrid.Design.v6.0, Version=6.0.0.0")]
	public Color SelRowsBackColorNoFocus {
		get { return fSelRowsBackColorNoFocus; }
		set {
			if (value == fSelRowsBackColorNoFocus)
				return;
			fSelRowsBackColorNoFocus = value;
			if (fRedraw)
				Invalidate();
		}
	}
    /// <summary>
    /// The eight selection colour checks follow one rule: serialize only when the field is not
    /// equal to its matching cDefault constant, focused and no-focus variants kept separate.
    /// </summary>
    private bool ShouldSerializeSelCellsBackColor() {
        return fSelCellsBackColor != cDefaultSelCellsBackColor;
    }
    private bool ShouldSerializeSelCellsForeColor() {
        return fSelCellsForeColor != cDefaultSelCellsForeColor;
    }
    private bool ShouldSerializeSelCellsBackColorNoFocus() {
        return fSelCellsBackColorNoFocus != cDefaultSelCellsBackColorNoFocus;
    }
    private bool ShouldSerializeSelCellsForeColorNoFocus() {
        return fSelCellsForeColorNoFocus != cDefaultSelCellsForeColorNoFocus;
    }
    private bool ShouldSerializeSelRowsBackColor() {
        return fSelRowsBackColor != cDefaultSelRowsBackColor;
    }
    private bool ShouldSerializeSelRowsForeColor() {
        return fSelRowsForeColor != cDefaultSelRowsForeColor;
    }
    private bool ShouldSerializeSelRowsBackColorNoFocus() {
        return fSelRowsBackColorNoFocus != cDefaultSelRowsBackColorNoFocus;
    }
    private bool ShouldSerializeSelRowsForeColorNoFocus() {
        return fSelRowsForeColorNoFocus != cDefaultSelRowsForeColorNoFocus;
    }
    /// <summary>
    /// The Reset methods write the default constant straight into the field and skip the property
    /// setter, so a reset by itself neither compares values nor invalidates the control.
    /// </summary>
    private void ResetFocusRectColor1() {
		fFocusRectColor1 = cDefaultFocusRectColor1;
    }
    private void ResetFocusRectColor2() {
		fFocusRectColor2 = cDefaultFocusRectColor2;
    }
    private void ResetSelCellsBackColor() {
		fSelCellsBackColor = cDefaultSelCellsBackColor;
    }
    private void ResetSelCellsBackColorNoFocus() {
		fSelCellsBackColorNoFocus = cDefaultSelCellsBackColorNoFocus;
    }
    private void ResetSelCellsForeColor() {
		fSelCellsForeColor = cDefaultSelCellsForeColor;
    }
    private void ResetSelCellsForeColorNoFocus() {
		fSelCellsForeColorNoFocus = cDefaultSelCellsForeColorNoFocus;
    }
    private void ResetSelRowsBackColor() {
		fSelRowsBackColor = cDefaultSelRowsBackColor;
    }
    private void ResetSelRowsBackColorNoFocus() {
		fSelRowsBackColorNoFocus = cDefaultSelRowsBackColorNoFocus;
    }
    private void ResetSelRowsForeColor() {
		fSelRowsForeColor = cDefaultSelRowsForeColor;
    }
    private void ResetSelRowsForeColorNoFocus() {
		fSelRowsForeColorNoFocus = cDefaultSelRowsForeColorNoFocus;
    }
	/// <summary>
	/// 
	/// </summary>
	[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
	public iGColHdr CurColHdr {
		// Builds a new iGColHdr from the hot-drawn header navigator on each read, or returns null
		// when that navigator is empty; two reads give two distinct objects for the same header.
		get { return fColHdrDrawnHot.IsEmpty ? null : new iGColHdr(this, fColHdrDrawnHot.RowIndex, fColHdrDrawnHot.ColIndex); }
	}
	/// <summary>
	/// 
	/// </summary>
	[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
	public iGCell CurCell {
		// A new iGCell wrapper is made from fCurCell's row and column indexes on each read, and
		// null is returned while no cell is current.
		get { return fCurCell.IsEmpty ? null : new iGCell(this, fCurCell.RowIndex, fCurCell.ColIndex); }
		// Assigning null clears the current cell through SetCurCellToNone; any other value is
		// reduced to its row and column indexes and passed to SetCurCell.
		set { if (value == null)
				SetCurCellToNone();
			  else
				SetCurCell(value.RowIndex, value.ColIndex);
		}
	}
	/// <summary>
	/// 
	/// </summary>
	[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
	public iGRow CurRow {
		// The current row is taken from fCurCell's row index, so it is null exactly when there is
		// no current cell.
		get { return fCurCell.IsEmpty ? null : new iGRow(this, fCurCell.RowIndex); }
		// Null clears the current cell as in CurCell; otherwise only the row index is passed on,
		// leaving the column choice to SetCurRow.
		set { if (value == null)
				SetCurCellToNone();
			  else
				SetCurRow(value.Index);
		}
	}
	/// <summary>
	/// Selects by row or by cell. The default is false for selecting in cell mode.
	/// </summary>
    [Category("Behavior"), DefaultValue(false), Description("Determines whether to select by row or by cell.")]
    public bool RowMode {
        get { return fRowMode; }
        set {
            if (value == fRowMode)
                return;
			// Both checks test the incoming value, not fRowMode, and run before the field is
			// assigned, so a throw leaves the mode unchanged. With the defaults
			// fRowTextStartColNear = 1 and fFrozenColCount = 1, the test 1 < 1 is false and the
			// change is allowed; raising the frozen count to 2 while row text is enabled would
			// throw here.
			if (IsRowTextEnabled(value, fRowTextVisible) && fRowTextStartColNear < fFrozenColCount)
				throw new ArgumentException("Frozen area columns edge cannot break row text cells");
			// The second check applies only when row text would be displayed under the new mode,
			// and rejects the change if WillMergedCellsIntersectRowTexts reports that merged cells
			// would cross the row-text column span.
			if (IsRowTextDisplayed(value, fRowTextVisible, fRowTextStartColNear, fRowTextEndColFar, fColCount)
			&& WillMergedCellsIntersectRowTexts(fRowTextStartColNear, fRowTextEndColFar, fColIdxFromOrd, int.MaxValue, 0))
				throw new ArgumentException("Row text cells and merged cells cannot overlap");
			fRowMode = value;
			// Runs after fRowMode is stored so the selection is adjusted against the new mode,
			// then the whole control is repainted if redraw is on.
			AdjustSelectionOnModeChanged();
			if (fRedraw)
				Invalidate();
        }
    }
	/// <summary>
	/// The selection mode in the grid. The default mode is the single selection.
	/// </summary>
    [Category("Behavior"), DefaultValue(iGSelectionMode.One), Description("The method in which cells are selected in the grid.")]
    public iGSelectionMode SelectionMode {
        get { return fSelectionMode; }
        set {
            if (fSelectionMode == value)
                return;
			fSelectionMode = value;
			// Changing between selection modes reshapes the current selection through the same
			// adjustment used by RowMode before repainting.
			AdjustSelectionOnModeChanged();
			if (fRedraw)
				Invalidate();
        }
    }
	/// <summary>
	/// Determines whether the selected cells are highlighted. The default value is true.
	/// </summary>
    [Category("Appearance"), DefaultValue(true), Description("Determines whether the selected cells should be highlighted.")]
    public bool HighlightSelCells {
        get { return fHighlightSelCells; }
        set {
            if (value == fHighlightSelCells)
                return;
			fHighlightSelCells = value;
			// Highlighting affects only selected cells, so InvalidateSelected repaints just those.
			if (fRedraw)
				InvalidateSelected();
        }
    }
	/// <summary>
	/// Determines whether the images and controls in the selected cells are highlighted.
	/// </summary>
    [Category("Appearance"), DefaultValue(iGHighlightSelCellItems.None), Description("Determines whether the images and controls in the selected cells should be highlighted.")]
    public iGHighlightSelCellItems HighlightSelCellItems {
        get { return fHighlightSelCellItems; }
        set {
            if (value == fHighlightSelCellItems)
                return;
			fHighlightSelCellItems = value;
			// The highlight setting for images and controls also repaints only the selected cells.
			if (fRedraw)
				InvalidateSelected();
        }
    }
	/// <summary>
	/// Determines whether and how rows can be selected in cell mode.
	/// </summary>
    [Category("Behavior"), DefaultValue(iGRowSelectionInCellModeTypes.None), Description("Determines whether and how rows can be selected in cell mode.")]
    public iGRowSelectionInCellModeTypes RowSelectionInCellMode {
        get { return fRowSelectionInCellMode; }
        set {
            if (value == fRowSelectionInCellMode)
                return;
			fRowSelectionInCellMode = value;
			// This setting changes which selections are allowed in cell mode, so the existing
			// selection is adjusted before the repaint.
			AdjustSelectionOnModeChanged();
			if (fRedraw)
				Invalidate();
        }
    }
    /// <summary>
    /// Occurs when selection with mouse pressed move is started.
    /// </summary>
    [Category("Selection"), Description("Occurs when selection with mouse pressed move is started.")]
    public event iGSelectionStartEndChangeEventHandler SelectionStartChange;
    /// <summary>
    /// Occurs while the selection is changing with mouse pressed move.
    /// </summary>
    [Category("Selection"), Description("Occurs while the selection is changing with mouse pressed move.")]
    public event iGSelectionChangingEventHandler SelectionChanging;
    /// <summary>
    /// Occurs when the selection has been changed with mouse pressed move.
    /// </summary>
    [Category("Selection"), Description("Occurs when the selection has been changed with mouse pressed move.")]
    public event iGSelectionStartEndChangeEventHandler SelectionEndChange;
    /// <summary>
    /// Occurs when the current cell is changed.
    /// </summary>
    [Category("Selection"), Description("Occurs when the current cell is changed.")]
    public event EventHandler CurCellChanged;
    /// <summary>
    /// Occurs when the current cell is about to be changed by the user.
    /// </summary>
    [Category("Selection"), Description("Occurs when the current cell is about to be changed by the user.")]
    public event iGCurCellChangeRequestEventHandler CurCellChangeRequest;
    /// <summary>
    /// Occurs when the current row is changed.
    /// </summary>
    [Category("Selection"), Description("Occurs when the current row is changed.")]
    public event EventHandler CurRowChanged;
    /// <summary>
    /// Occurs when the current row is about to be changed by the user.
    /// </summary>
    [Category("Selection"), Description("Occurs when the current row is about to be changed by the user.")]
    public event iGCurRowChangeRequestEventHandler CurRowChangeRequest;
    /// <summary>
    /// Occurs when the selection is changed by the user. The SelectedCells/SelectedRows properties can be used for determining what cells/rows are selected.
    /// </summary>
    [Category("Selection"), Description("Occurs when the selection is changed.")]
    public event EventHandler SelectionChanged;
	/// <summary>
	/// Raises the CurRowChanged event.
	/// </summary>
	protected virtual void OnCurRowChanged(EventArgs e) {
		// The delegate is checked for null first, so with no subscribers raising the event does
		// nothing.
		if (CurRowChanged != null)
		    CurRowChanged(this, e);
	}
	/// <summary>
	/// Raises the CurRowChangeRequest event.
	/// </summary>
	protected virtual void OnCurRowChangeRequest(iGCurRowChangeRequestEventArgs e) {
		// Same null check; handlers receive the request arguments object and can change its state
		// before the caller reads it back.
		if (CurRowChangeRequest != null)
		    CurRowChangeRequest(this, e);
	}
//
//=============================================================================

	private bool fFocusRect = true;
	/// <summary>
	/// Every colour field starts from the same cDefault constant its ShouldSerialize method
	/// compares against, so a freshly created grid writes none of these colours to designer code.
	/// </summary>
	private Color fFocusRectColor1 = cDefaultFocusRectColor1;
    private Color fFocusRectColor2 = cDefaultFocusRectColor2;
    private Color fSelCellsBackColor = cDefaultSelCellsBackColor;
    private Color fSelCellsForeColor = cDefaultSelCellsForeColor;
    private Color fSelCellsBackColorNoFocus = cDefaultSelCellsBackColorNoFocus;
    private Color fSelCellsForeColorNoFocus = cDefaultSelCellsForeColorNoFocus;
    private Color fSelRowsBackColor = cDefaultSelRowsBackColor;
    private Color fSelRowsForeColor = cDefaultSelRowsForeColor;
    private Color fSelRowsBackColorNoFocus = cDefaultSelRowsBackColorNoFocus;
    private Color fSelRowsForeColorNoFocus = cDefaultSelRowsForeColorNoFocus;
    private Color fCurCellBackColor = cDefaultCurCellBackColor;
    private Color fCurCellForeColor = cDefaultCurCellForeColor;
    private Color fCurCellBackColorNoFocus = cDefaultCurCellBackColorNoFocus;
    private Color fCurCellForeColorNoFocus = cDefaultCurCellForeColorNoFocus;
    private bool fHighlightSelCells = true;

    /// <summary>
    /// Starts at -1, which is outside the range of row indexes.
    /// </summary>
    private int fLastSelectedInCellModeRowIndex = -1;

	//-------------------------------

	private int cComboIndent = 1;

//-----------------------------------------------------------------------------
	#endregion UI
//-----------------------------------------------------------------------------

//=============================================================================
//-----------------------------------------------------------------------------
	#region Data
//-----------------------------------------------------------------------------

	internal iGPage[] fPages = new iGPage[5] {null, null, null, null, null};
	/// <summary>
	/// Column storage starts with room for five columns, matching the capacity of five given to
	/// fColKeys below.
	/// </summary>
	internal iGColData[] fColDatas = new iGColData[5];
	/// <summary>
	/// Sized to five alongside fColDatas; it is indexed by column order and gives a column index,
	/// as the RowMode check passes it to the merged-cell test.
	/// </summary>
	internal int[] fColIdxFromOrd = new int[5];

	/// <summary>
	/// Row-side storage starts at 100 entries, matching fRowKeys and fRowsMap below.
	/// </summary>
	internal int fPageCapacity = 100;
	private bool fDefaultRowHeightAutoSet = true;
	/// <summary>
	/// Column keys and row keys are tracked separately, with capacities of 5 and 100.
	/// </summary>
	private iGKeyManager fColKeys = new iGKeyManager(5);
	private iGKeyManager fRowKeys = new iGKeyManager(100);
	
	internal iGRowNavigator[] fRowsMap = new iGRowNavigator[100];
	
	/// <summary>
	/// A non-generic System.Collections.Stack, so items come back as object and must be cast by
	/// whoever pops them.
	/// </summary>
	internal Stack fDeletedRows = new Stack();

//-----------------------------------------------------------------------------
	//
	// Autogroup Rows
	//
	private int fDefaultAutoGroupRowHeight = 17*1;
	/// <summary>
	/// New auto-group rows start expanded with their tree button visible, per these two defaults.
	/// </summary>
	private bool fDefaultAutoGroupRowExpanded = true;
    private iGTreeButtonState fDefaultAutoGroupRowTreeButton = iGTreeButtonState.Visible;
//-----------------------------------------------------------------------------
	//
	// Creating row cell styles
	//
	internal bool fCreateRowCellStyleDynamically = true;
//-----------------------------------------------------------------------------
//
// Footer
//
internal int fFooterRowCount = 1;
/// <summary>
/// Footer colours and separating line start from iGFooter's constants.
/// </summary>
internal Color fFooterBackColor = iGFooter.cDefaultBackColor;
internal Color fFooterForeColor = iGFooter.cDefaultForeColor;
internal iGPenStyle fFooterSeparatingLine = iGFooter.cDefaultSeparatingLine;
/// <summary>
/// The footer recalculates its height on adding columns, content changes, theme changes and row
/// removal; the header field below uses the same four flags.
/// </summary>
internal iGAutoHeightEvents fFooterAutoHeightEvents = iGAutoHeightEvents.OnAddCol | iGAutoHeightEvents.OnContentsChange | iGAutoHeightEvents.OnThemeChange | iGAutoHeightEvents.OnRemoveRow;
	/// <summary>
	/// Totals are calculated by default.
	/// </summary>
	private bool fCalculateTotals = true;
//-----------------------------------------------------------------------------
	//
	// Headers
	//
	//
	// Col header
	//
	internal Color fHeaderForeColor = Color.Empty;
/// <summary>
/// The column header starts visible with one row, drawn in the system style.
/// </summary>
private bool fHeaderVisible = true;
internal int fHeaderRowCount = 1;
private bool fHeaderDrawSystem = true;
	//
	// HotTrackFlags
	//
internal iGHdrHotTrackFlags fHotTrackFlags = iGHdrHotTrackFlags.Text;
internal Color fHotTrackForeColor = iGHeader.cDefaultHotTrackForeColor;
internal int fHotTrackIconDegree = -5;
/// <summary>
/// The header separating line starts from iGHeader.cDefaultSeparatingLine.
/// </summary>
internal iGPenStyle fHeaderSeparatingLine = iGHeader.cDefaultSeparatingLine;
internal bool fHeaderHotTracking = true;
internal iGHdrHotTrackFlags fHotTrackFlagsXPStyles = iGHdrHotTrackFlags.Background;
internal bool fHeaderAllowPress = true;
	//
	// Group box
	//
internal Color fGroupBoxHintForeColor = iGGroupBox.cDefaultHintForeColor;
internal Color fGroupBoxHintBackColor = iGGroupBox.cDefaultHintBackColor;
internal Color fGroupBoxBackColor = iGGroupBox.cDefaultBackColor;
internal Color fGroupBoxColHdrBorderColor = iGGroupBox.cDefaultColHdrBorderColor;
/// <summary>
/// Carries the same four auto-height triggers as fFooterAutoHeightEvents.
/// </summary>
internal iGAutoHeightEvents fHeaderAutoHeightEvents = iGAutoHeightEvents.OnAddCol | iGAutoHeightEvents.OnContentsChange | iGAutoHeightEvents.OnThemeChange | iGAutoHeightEvents.OnRemoveRow;
	//-------------------------------
	private float fDisplayVerticalResolution = 96;
	//-------------------------------
	//
	// Tree
	//
	private bool fColorizeRowLevelIndent = true;
	/// <summary>
	/// Tree levels start 19 units apart, with root lines shown and the indent area coloured.
	/// </summary>
	private int fLevelIndent = 19;
    private bool fTreeLinesShowRootLines = true;
//-----------------------------------------------------------------------------
	//
	// Hot cell
	//
	private bool fHotTracking = true;
	//
	// Edit cell
	//
	private iGCellNavigator fEditCell = iGCellNavigator.Empty;
    //
	// Hot Col hdr
	//
	private iGColHdrNavigator fColHdrDrawnHot = iGColHdrNavigator.Empty;
//-----------------------------------------------------------------------------
	//
	// Combos 
	//
	private bool fHideDropDownOnDeactivate = true;

	/// <summary>
	/// Tab and Enter keys are handled by the grid by default.
	/// </summary>
	private bool fProcessTab = true;
	private bool fProcessEnter = true;
//-----------------------------------------------------------------------------
#endregion Data
//-----------------------------------------------------------------------------

//=============================================================================
//-----------------------------------------------------------------------------
	#region Mouse-keys
//-----------------------------------------------------------------------------

	internal iGMouseEventsData fMouseData = iGMouseEventsData.Empty;

	private int fStartDragCellDelta = 4;

	//
	// Auto sizing - resizing
	//
	internal bool fImmediateRowResizing = true;
	/// <summary>
	/// Rows are resized from the row header by default, and row resizing is applied immediately
	/// while dragging.
	/// </summary>
	private iGRowResizeMode fRowResizeMode = iGRowResizeMode.RowHdr;
//-----------------------------------------------------------------------------
#endregion Mouse-keys
//-----------------------------------------------------------------------------

//=============================================================================

	private bool fAdjustScrollBarValuesRedrawOff = true;
	/// <summary>
	/// Moving the mouse with a button pressed selects cells by default.
	/// </summary>
	private iGPressedMouseMoveMode fPressedMouseMoveMode = iGPressedMouseMoveMode.Selection;

//-----------------------------------------------------------------------------
	#region Selection
//-----------------------------------------------------------------------------

	internal iGCellNavigator fCurCell = iGCellNavigator.Empty;
	/// <summary>
	/// Both start at -1, outside the valid range of row indexes and column orders.
	/// </summary>
	private int fEnterMergedCellRowIndex = -1;
	private int fEnterMergedCellColOrder = -1;

	/// <summary>
	/// Matches the DefaultValue attribute on SelectionMode, so an untouched grid does not serialize
	/// it.
	/// </summary>
	private iGSelectionMode fSelectionMode = iGSelectionMode.One;

//-----------------------------------------------------------------------------
	#region Prepare previous selections in requestedd
//-----------------------------------------------------------------------------

	internal iGCellNavigator fBeginSelectWithShiftCell = iGCellNavigator.Empty;

//-----------------------------------------------------------------------------
	#endregion Prepare previous selections in requestedd
//-----------------------------------------------------------------------------

//-----------------------------------------------------------------------------
	#endregion Selection
//-----------------------------------------------------------------------------

	//=============================================================================

    internal iGSpecifiedColors fSpecifiedColors = iGSpecifiedColors.ScrollBackColor | iGSpecifiedColors.ScrollForeColor | iGSpecifiedColors.CellsBackColor | iGSpecifiedColors.CellsForeColor;
//=============================================================================
	private iGBorderStyle fBorderStyle = iGBorderStyle.System;
    /// <summary>
    /// The border is drawn in the system style with a width of 1 by default.
    /// </summary>
    private int fBorderWidth = 1;

private Color fBorderColor = cDefaultBorderColor;

private Color fForeColorDisabled = cDefaultForeColorDisabled;
private Color fBackColorEvenRows = cDefaultBackColorEvenRows;
private Color fBackColorOddRows = cDefaultBackColorOddRows;

/// <summary>
/// The gate read by the property setters: while false they store values but skip Invalidate,
/// InvalidateSelected and the narrow current-cell repaint.
/// </summary>
internal bool fRedraw = true;
private bool fImmediateColResizing = true;
private bool fShowControlsInAllCells = true;
/// <summary>
/// Starts at 1, which with fFrozenColCount at 1 keeps the RowMode check from throwing on a new
/// grid.
/// </summary>
private int fRowTextStartColNear = 1;
	//
	// Scroll bars
	//
private bool fEnsureVisibleAutoHScroll = true;
private bool fEnsureVisibleAutoVScroll = true;

	//=============================================================================
	#region Drawing

	#region Grid Lines

    private iGPenStyle fHeaderVGridLinesStyle = iGHeader.cDefaultGridLinesStyle.Clone();
    private iGPenStyle fHeaderHGridLinesStyle = iGHeader.cDefaultGridLinesStyle.Clone();

	internal iGPenStyle fVGridLinesStyle = iGGridLines.cDefaultGridLineStyle.Clone();
	internal iGPenStyle fHGridLinesStyle = iGGridLines.cDefaultGridLineStyle.Clone();

	/// <summary>
	/// Frozen rows and frozen columns use separate pen style objects cloned from the same
	/// frozen-edge default, so they can be styled independently.
	/// </summary>
	internal iGPenStyle fFrozenRowsSeparatingLineStyle = iGGridLines.cDefaultFrozenEdgeSeparatingLineStyle.Clone();
	internal iGPenStyle fFrozenColsSeparatingLineStyle = iGGridLines.cDefaultFrozenEdgeSeparatingLineStyle.Clone();

	internal iGPenStyle fGroupRowsGridLinesStyle = iGGridLines.cDefaultGroupRows.Clone();

	internal iGPenStyle fVLastColGridLineStyle = iGGridLines.cDefaultGridLineStyle.Clone();
	internal iGPenStyle fHLastRowGridLineStyle = iGGridLines.cDefaultGridLineStyle.Clone();

	internal iGPenStyle fVExtendedGridLineStyle = iGGridLines.cDefaultGridLineStyle.Clone();
	internal iGPenStyle fHExtendedGridLineStyle = iGGridLines.cDefaultGridLineStyle.Clone();

	/// <summary>
	/// Both vertical and horizontal grid lines are drawn by default.
	/// </summary>
	internal iGGridLinesMode fGridLinesMode = iGGridLinesMode.Both;

	#endregion Grid Lines

    private bool fVScrollBarVisible = true;
    private bool fHScrollBarVisible = true;
    /// <summary>
    /// Scroll bars start fully opaque.
    /// </summary>
    internal double fScrollBarOpacity = 1.0;

	#endregion drawing
	//=============================================================================

	#region Columns

	private int fLastVisibleRowIndex = -1;
	private int fLastVisibleColIndex = -1;
	/// <summary>
	/// One column is frozen by default; this value feeds the frozen-edge check in the RowMode
	/// setter.
	/// </summary>
	private int fFrozenColCount = 1;
	private bool fPrefixGroupValues = true;

	#endregion Columns

	#region Autowidth and autoheight

	/// <summary>
	/// Auto width considers header and cells, and auto height considers row header and cells, by
	/// default.
	/// </summary>
	private iGAutoWidthColMode fAutoWidthColMode = iGAutoWidthColMode.HeaderAndCells;
	private iGAutoHeightRowMode fAutoHeightRowMode = iGAutoHeightRowMode.RowHdrAndCells;

	#endregion Autowidth and autoheight

	/// <summary>
	/// Starts at -1, outside the range of column indexes.
	/// </summary>
	private int fTreeColIndex = -1;
//-----------------------------------------------------------------------------
#endregion Drawing
//=============================================================================

//=============================================================================
//-----------------------------------------------------------------------------
	#region Constructors
//-----------------------------------------------------------------------------

	//-----------------------------------------------------------------------------
	//
	// new iGrid()
	//
    /// <summary>
    /// Initializes a new instance of the <see cref="iGrid"/> class.
    /// </summary>
	public iGrid() {
		// All construction work is done in Initialize.
		Initialize();
	}

	//-----------------------------------------------------------------------------
	//
	// Methods...
	//
	private void Initialize() {
		// Scroll bars, row header and data storage are set up first, before the helper objects
		// that receive this grid.
		InitializeScrollBars();
		InitializeRowHeader();

		InitializeData();

		// The UI strings and layout helpers are given this grid as their owner.
		fUIStrings = new iGUIStrings(this);
		fLayout = new iGLayout(this);
		// ResizeRedraw repaints the whole control on every resize, and DoubleBuffer draws to an
		// off-screen buffer first to reduce flicker.
		SetStyle(ControlStyles.ResizeRedraw, true);
		SetStyle(ControlStyles.DoubleBuffer, true);

		// The base BackColor and ForeColor are set from this grid's own default constants.
		BackColor = cDefaultBackColor;
		ForeColor = cDefaultForeColor;

		// Header and cell controls get separate paint style objects, so each can be styled without
		// affecting the other.
		fHeaderControlPaintStyle = new iGControlPaintStyle();
		fCellControlPaintStyle = new iGControlPaintStyle();

		// SystemEvents is static, so this subscription keeps the grid reachable from the static
		// event until the handler is removed.
		Microsoft.Win32.SystemEvents.UserPreferenceChanged += new UserPreferenceChangedEventHandler(SystemEvents_UserPreferenceChanged);

		fGridToolTip = new ToolTip();

		// Runs last, after the data, helpers and styles above have been created.
		SetPasswordCharEffective();
	}
//-----------------------------------------------------------------------------
	#endregion Constructors
//-----------------------------------------------------------------------------
}
//-----------------------------------------------------------------------------
#endregion iGrid
//-----------------------------------------------------------------------------

} // namesapce EvteRio.Windows.iGridLib
