// Stand-in for the grid core of EvteRio.Windows.iGridLib (its engine is not in the repository):
// a plain view for the grid - layout, scroll bars, painting of the header, cells, current row
// and footer, mouse and keys, the cell editor, drop-downs and PerformAction. Written from the
// callers in 015, 018 and 006; it paints simply and raises the events they handle.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;

namespace EvteRio.Windows.iGridLib
{
    public partial class iGrid
    {
        /// <summary>
        /// Lays out, paints and drives a grid control on a WinForms surface. A layout pass sizes
        /// the group box, header, cells, row header and footer areas and the two scroll bars, and
        /// the geometry, hit-testing and painting code reads those cached areas. The rows shown
        /// come from a cached list that leaves out hidden rows and rows under collapsed groups.
        /// Frozen rows stay at the top, and the rest scroll by the vertical bar's value. Mouse and
        /// key handlers move the current cell, sort by a header, toggle check cells, open
        /// drop-downs or start the text editor. Edits, check toggles and drop-down picks all reach
        /// the cell through CommitValue, which raises the before-commit and after-commit events.
        /// </summary>
        private const int cComboButtonWidth = 16;
        private const int cTreeButtonSize = 9;

        private iGScrollBar fVScrollBar, fHScrollBar;
        private readonly List<iGRowData> fDisplayed = new List<iGRowData>();
        private bool fDisplayDirty = true;
        private bool fLayoutDirty = true, fInLayout;
        private int fFirstDisplayed;
        private Rectangle fCellsArea, fHeaderArea, fFooterArea, fGroupBoxArea, fRowHdrArea;
        private readonly List<Tuple<Rectangle, iGScrollBarCustomButton>> fCustomButtonRects = new List<Tuple<Rectangle, iGScrollBarCustomButton>>();
        private TextBox fEditor;
        private ToolStripDropDown fDropDown;
        private IiGDropDownControl fOpenDropDown;
        private bool fOpenDropDownIsHeader;
        private iGCellData fDropDownCell;
        private int fResizingCol = -1, fResizeStartX, fResizeStartWidth;
        private object fToolTipTarget;

        #region Scroll bars and layout

        private void InitializeScrollBars()
        {
            var v = new VScrollBar { Visible = false, SmallChange = 1, TabStop = false };
            var h = new HScrollBar { Visible = false, SmallChange = 16, TabStop = false };
            v.ValueChanged += (s, e) => { fFirstDisplayed = v.Value; Invalidate(); };
            h.ValueChanged += (s, e) => { MoveEditor(); Invalidate(); };
            Controls.Add(v);
            Controls.Add(h);
            fVScrollBar = new iGScrollBar(this, v);
            fHScrollBar = new iGScrollBar(this, h);
        }

        public iGScrollBar VScrollBar { get { return fVScrollBar; } }
        public iGScrollBar HScrollBar { get { return fHScrollBar; } }
        internal bool HeaderVisible { get { return fHeaderVisible; } set { fHeaderVisible = value; LayoutChanged(); } }
        internal bool HeaderDrawSystem { get { return fHeaderDrawSystem; } set { fHeaderDrawSystem = value; if (fRedraw) Invalidate(); } }
        internal iGControlPaintStyle HeaderPaintStyle { get { return fHeaderControlPaintStyle; } }
        internal iGPenStyle HeaderHGridLinesStyle { get { return fHeaderHGridLinesStyle; } set { fHeaderHGridLinesStyle = value; if (fRedraw) Invalidate(); } }
        internal iGPenStyle HeaderVGridLinesStyle { get { return fHeaderVGridLinesStyle; } set { fHeaderVGridLinesStyle = value; if (fRedraw) Invalidate(); } }
        internal bool DefaultRowHeightAutoSet { get { return fDefaultRowHeightAutoSet; } set { fDefaultRowHeightAutoSet = value; } }
        internal int FontRowHeight(Font font) { return (font ?? Font).Height; }

        /// <summary>The rectangle in which the cells are drawn (client coordinates).</summary>
        public Rectangle CellsAreaBounds { get { UpdateLayout(); return fCellsArea; } }

        internal void RowsChanged()
        {
            fDisplayDirty = fLayoutDirty = true;
            if (fRedraw) Invalidate();
        }

        internal void LayoutChanged()
        {
            fLayoutDirty = true;
            if (fRedraw) Invalidate();
        }

        internal void CellChanged(iGCellData cell)
        {
            if (fRedraw) Invalidate();
        }

        private List<iGRowData> Displayed()
        {
            if (fDisplayDirty)
            {
                fDisplayed.Clear();
                int hiddenBelowLevel = int.MaxValue;
                for (int i = 0; i < fRowCount; i++)
                {
                    var r = RowData(i);
                    if (r.Level <= hiddenBelowLevel) hiddenBelowLevel = int.MaxValue;
                    if (r.Level > hiddenBelowLevel || !r.Visible) continue;
                    fDisplayed.Add(r);
                    if (!r.Expanded) hiddenBelowLevel = r.Level;
                }
                fDisplayDirty = false;
            }
            return fDisplayed;
        }

        private int FrozenDisplayedCount()
        {
            var d = Displayed();
            int n = 0;
            while (n < d.Count && d[n].Index < fFrozenRowCount) n++;
            return n;
        }

        private IEnumerable<iGColData> VisibleCols() { return ColsByOrder().Where(c => c.Visible); }

        /// <summary>Works out the areas and the scroll bars again when rows, columns or the size changed.</summary>
        internal void UpdateLayout()
        {
            if (!fLayoutDirty || fInLayout || fVScrollBar == null || fHeader == null) return;
            fInLayout = true;
            try { DoLayout(); }
            finally { fInLayout = false; fLayoutDirty = false; }
            MoveEditor();
        }

        private void DoLayout()
        {
            var inner = ClientRectangle;
            if (fBorderStyle != iGBorderStyle.None) inner.Inflate(-fBorderWidth, -fBorderWidth);
            int top = inner.Top;
            fGroupBoxArea = fGroupBox.Visible ? new Rectangle(inner.Left, top, inner.Width, fGroupBox.Height) : Rectangle.Empty;
            top += fGroupBoxArea.Height;
            int headerH = fHeaderVisible ? fHeader.Height : 0;
            int footerH = fFooter.Visible ? fFooter.Height : 0;
            int rowHdrW = fRowHeader.Visible ? fRowHeader.Width : 0;
            int sbW = SystemInformation.VerticalScrollBarWidth, sbH = SystemInformation.HorizontalScrollBarHeight;
            int availH = inner.Bottom - top - headerH - footerH;
            int contentH = Displayed().Sum(r => r.Height) + fMarginAfterLastRow;
            bool vsb = VisibleBar(fVScrollBar.Visibility, contentH > availH);
            int availW = inner.Width - rowHdrW - (vsb ? sbW : 0);
            if (fAutoResizeCols) StretchCols(availW);
            int contentW = VisibleCols().Sum(c => c.Width) + fMarginAfterLastCol;
            bool hsb = VisibleBar(fHScrollBar.Visibility, contentW > availW);
            if (hsb && !vsb && contentH > availH - sbH) { vsb = VisibleBar(fVScrollBar.Visibility, true); availW = inner.Width - rowHdrW - (vsb ? sbW : 0); }
            int cellsH = Math.Max(0, availH - (hsb ? sbH : 0));
            fHeaderArea = new Rectangle(inner.Left + rowHdrW, top, Math.Max(0, availW), headerH);
            fCellsArea = new Rectangle(inner.Left + rowHdrW, top + headerH, Math.Max(0, availW), cellsH);
            fRowHdrArea = new Rectangle(inner.Left, fCellsArea.Top, rowHdrW, cellsH);
            fFooterArea = new Rectangle(inner.Left, fCellsArea.Bottom, inner.Width - (vsb ? sbW : 0), footerH);

            // Custom buttons sit at the ends of the vertical bar's strip (Far ones at the bottom).
            fCustomButtonRects.Clear();
            int vTop = top, vBottom = top + availH - (hsb ? sbH : 0) + footerH;
            if (vsb)
                foreach (var b in fVScrollBar.CustomButtons.Items)
                {
                    bool far = b.Alignment == iGScrollBarCustomButtonAlign.Far || b.Alignment == iGScrollBarCustomButtonAlign.BottomOrLeft || b.Alignment == iGScrollBarCustomButtonAlign.BelowScrollBar;
                    var rect = far ? new Rectangle(inner.Right - sbW, vBottom -= sbW, sbW, sbW) : new Rectangle(inner.Right - sbW, vTop, sbW, sbW);
                    if (!far) vTop += sbW;
                    fCustomButtonRects.Add(Tuple.Create(rect, b));
                }
            var v = (VScrollBar)fVScrollBar.fBar;
            var h = (HScrollBar)fHScrollBar.fBar;
            v.Visible = vsb;
            h.Visible = hsb;
            if (vsb) v.Bounds = new Rectangle(inner.Right - sbW, vTop, sbW, Math.Max(0, vBottom - vTop));
            if (hsb) h.Bounds = new Rectangle(inner.Left, fCellsArea.Bottom + footerH, availW + rowHdrW, sbH);

            var d = Displayed();
            int frozen = FrozenDisplayedCount();
            int frozenH = d.Take(frozen).Sum(r => r.Height);
            int fit = 0, hsum = frozenH;
            for (int i = d.Count - 1; i >= frozen && hsum + d[i].Height <= cellsH; i--) { hsum += d[i].Height; fit++; }
            int scrollable = d.Count - frozen;
            v.Minimum = 0;
            v.LargeChange = Math.Max(1, fit);
            v.Maximum = Math.Max(0, scrollable - 1);
            if (fFirstDisplayed > Math.Max(0, scrollable - fit)) fFirstDisplayed = Math.Max(0, scrollable - fit);
            if (v.Value != fFirstDisplayed) v.Value = Math.Min(fFirstDisplayed, v.Maximum);
            h.Minimum = 0;
            h.LargeChange = Math.Max(1, availW);
            h.Maximum = Math.Max(0, contentW - 1);
            if (h.Value > Math.Max(0, contentW - availW)) h.Value = Math.Max(0, contentW - availW);
        }

        private static bool VisibleBar(iGScrollBarVisibility v, bool needed)
        {
            return v == iGScrollBarVisibility.Always || (v == iGScrollBarVisibility.OnDemand && needed);
        }

        /// <summary>AutoResizeCols: the columns that can be sized share what is left of the width.</summary>
        private void StretchCols(int width)
        {
            var cols = VisibleCols().ToList();
            var sizable = cols.Where(c => c.AllowSizing).ToList();
            if (sizable.Count == 0) return;
            int extra = width - cols.Sum(c => c.Width);
            for (int i = 0; i < sizable.Count; i++)
            {
                int share = extra / sizable.Count + (i < extra % sizable.Count ? 1 : 0);
                sizable[i].Width = Math.Max(10, sizable[i].Width + share);
            }
        }

        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);
            LayoutChanged();
        }

        protected override void OnFontChanged(EventArgs e)
        {
            base.OnFontChanged(e);
            if (fDefaultRowHeightAutoSet && fDefaultRow != null) fDefaultRow.SetAutoHeight(GetPreferredRowHeight(true, false));
            LayoutChanged();
        }

        #endregion

        #region Geometry

        private int ColX(iGColData col)
        {
            int x = fCellsArea.Left - fHScrollBar.fBar.Value;
            foreach (var c in VisibleCols())
            {
                if (c == col) return x;
                x += c.Width;
            }
            return int.MinValue;
        }

        internal int RowY(iGRowData row)
        {
            UpdateLayout();
            var d = Displayed();
            int frozen = FrozenDisplayedCount();
            int pos = d.IndexOf(row);
            if (pos < 0) return int.MinValue;
            int y = fCellsArea.Top;
            if (pos < frozen) return y + d.Take(pos).Sum(r => r.Height);
            y += d.Take(frozen).Sum(r => r.Height);
            int first = frozen + fFirstDisplayed;
            if (pos >= first) return y + d.Skip(first).Take(pos - first).Sum(r => r.Height);
            return y - d.Skip(pos).Take(first - pos).Sum(r => r.Height);
        }

        /// <summary>The rows on screen with their tops, frozen rows first.</summary>
        private IEnumerable<Tuple<iGRowData, int>> ShownRows()
        {
            var d = Displayed();
            int frozen = FrozenDisplayedCount();
            int y = fCellsArea.Top;
            for (int i = 0; i < frozen && y < fCellsArea.Bottom; i++) { yield return Tuple.Create(d[i], y); y += d[i].Height; }
            for (int i = frozen + fFirstDisplayed; i < d.Count && y < fCellsArea.Bottom; i++) { yield return Tuple.Create(d[i], y); y += d[i].Height; }
        }

        internal iGRowData RowFromY(int y, out int top, out int height)
        {
            UpdateLayout();
            foreach (var t in ShownRows())
                if (y >= t.Item2 && y < t.Item2 + t.Item1.Height) { top = t.Item2; height = t.Item1.Height; return t.Item1; }
            top = 0; height = 0;
            return null;
        }

        internal iGCellData CellFromPoint(Point p)
        {
            if (!CellsAreaBounds.Contains(p)) return null;
            int top, height;
            var row = RowFromY(p.Y, out top, out height);
            if (row == null) return null;
            int x = fCellsArea.Left - fHScrollBar.fBar.Value;
            foreach (var c in VisibleCols())
            {
                if (p.X >= x && p.X < x + c.Width) return row.Cells[c.Index];
                x += c.Width;
            }
            return null;
        }

        internal Rectangle CellBounds(iGCellData cell)
        {
            int y = RowY(cell.Row);
            if (y == int.MinValue) return Rectangle.Empty;
            if (cell.Col == null || cell.Col.Index < 0) return new Rectangle(fCellsArea.Left, y, fCellsArea.Width, cell.Row.Height);
            int x = ColX(cell.Col);
            return x == int.MinValue ? Rectangle.Empty : new Rectangle(x, y, cell.Col.Width, cell.Row.Height);
        }

        private Rectangle HdrCellBounds(iGColData col)
        {
            int x = ColX(col);
            return x == int.MinValue ? Rectangle.Empty : new Rectangle(x, fHeaderArea.Top, col.Width, fHeaderArea.Height);
        }

        private Rectangle ComboButtonBounds(Rectangle hdr)
        {
            int w = Math.Min(cComboButtonWidth, hdr.Width);
            return new Rectangle(RightToLeft == RightToLeft.Yes ? hdr.Left : hdr.Right - w, hdr.Top, w, hdr.Height);
        }

        internal void EnsureRowVisible(iGRowData row)
        {
            UpdateLayout();
            var d = Displayed();
            int frozen = FrozenDisplayedCount();
            int pos = d.IndexOf(row) - frozen;
            if (pos < 0) return;
            if (pos < fFirstDisplayed) fFirstDisplayed = pos;
            else
            {
                int avail = fCellsArea.Height - d.Take(frozen).Sum(r => r.Height);
                while (fFirstDisplayed < pos && d.Skip(frozen + fFirstDisplayed).Take(pos - fFirstDisplayed + 1).Sum(r => r.Height) > avail) fFirstDisplayed++;
            }
            fVScrollBar.fBar.Value = Math.Max(fVScrollBar.fBar.Minimum, Math.Min(fVScrollBar.fBar.Maximum, fFirstDisplayed));
            Invalidate();
        }

        internal int PreferredRowHeight(iGRowData row)
        {
            int h = FontRowHeight(Font);
            using (var g = CreateGraphics())
                foreach (var c in row.Cells)
                    if (c.Col.Visible)
                        h = Math.Max(h, TextRenderer.MeasureText(g, CellText(c), EffectiveFont(c), new Size(c.Col.Width, int.MaxValue), TextFormatFlags.WordBreak).Height);
            return h + 4;
        }

        internal int PreferredColWidth(iGColData col, bool cells)
        {
            int w = TextRenderer.MeasureText(Convert.ToString(col.HdrCell(0).Value), fHeader.Font).Width + 8;
            if (col.HdrCell(0).DropDownControl != null) w += cComboButtonWidth;
            if (cells)
                for (int i = 0; i < fRowCount; i++)
                {
                    var c = RowData(i).Cells[col.Index];
                    w = Math.Max(w, EffectiveType(c) == iGCellType.Check ? 24 : TextRenderer.MeasureText(CellText(c), EffectiveFont(c)).Width + 8);
                }
            return w;
        }

        /// <summary>The row height that shows one line of the grid font (cells: and of the column fonts).</summary>
        public int GetPreferredRowHeight(bool cells, bool rowHdr)
        {
            int h = FontRowHeight(Font);
            if (cells && fCols != null)
                foreach (var c in ColsByOrder())
                    if (c.CellStyle != null && c.CellStyle.Font != null) h = Math.Max(h, c.CellStyle.Font.Height);
            return h + 4;
        }

        public Size GetTreeButtonFullSize() { return new Size(cTreeButtonSize + 4, cTreeButtonSize + 4); }

        internal void SetAllExpanded(bool expanded)
        {
            foreach (var r in AllRows()) if (r.Type != iGRowType.Normal) r.Expanded = expanded;
            RowsChanged();
        }

        /// <summary>A footer total over the normal rows that are not hidden.</summary>
        internal object Aggregate(int colIndex, iGAggregateFunction fn)
        {
            var rows = AllRows().Where(r => r.Type == iGRowType.Normal && r.Visible).ToList();
            if (fn == iGAggregateFunction.Count) return rows.Count;
            var values = rows.Select(r => r.Cells[colIndex].Value).Where(v => IsNumber(v)).Select(v => Convert.ToDecimal(v)).ToList();
            switch (fn)
            {
                case iGAggregateFunction.Sum: return values.Sum();
                case iGAggregateFunction.Average: return values.Count == 0 ? (object)null : values.Average();
                case iGAggregateFunction.Minimum: return values.Count == 0 ? (object)null : values.Min();
                case iGAggregateFunction.Maximum: return values.Count == 0 ? (object)null : values.Max();
                default: return null;
            }
        }

        #endregion

        #region Painting

        protected override void OnPaint(PaintEventArgs e)
        {
            UpdateLayout();
            var g = e.Graphics;
            g.TextRenderingHint = fTextRenderingHint;
            if (fDrawCustomBackground && CustomDrawBackground != null)
                CustomDrawBackground(this, new iGCustomDrawControlEventArgs(g, fCellsArea));
            if (!fGroupBoxArea.IsEmpty) PaintGroupBox(g);
            if (fHeaderVisible) PaintHeader(g);
            PaintRows(g);
            if (fFooter.Visible) PaintFooter(g);
            foreach (var t in fCustomButtonRects) PaintCustomButton(g, t.Item1, t.Item2);
            if (fBorderStyle != iGBorderStyle.None && fBorderWidth > 0)
                using (var pen = new Pen(fBorderColor, fBorderWidth) { Alignment = PenAlignment.Inset })
                    g.DrawRectangle(pen, 0, 0, Width - 1, Height - 1);
            base.OnPaint(e);
        }

        private void PaintGroupBox(Graphics g) { DrawGroupBoxArea(g, fGroupBoxArea, true); }

        /// <summary>The group box: the hint while nothing is grouped, else one framed header per grouped column.</summary>
        private void DrawGroupBoxArea(Graphics g, Rectangle area, bool fill)
        {
            if (fill) using (var b = new SolidBrush(fGroupBoxBackColor)) g.FillRectangle(b, area);
            var box = Rectangle.Inflate(area, -6, -6);
            if (fGroupObject.Count == 0)
            {
                using (var b = new SolidBrush(fGroupBoxHintBackColor)) g.FillRectangle(b, box);
                TextRenderer.DrawText(g, fUIStrings.GroupBoxHintText, Font, box, fGroupBoxHintForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
                return;
            }
            foreach (var item in fGroupObject.Items)
            {
                var text = Convert.ToString(item.Col.HdrCell(0).Value);
                var r = new Rectangle(box.Left, box.Top, TextRenderer.MeasureText(text, fHeader.Font).Width + 12, box.Height);
                using (var b = new SolidBrush(fHeader.BackColor)) g.FillRectangle(b, r);
                using (var pen = new Pen(fGroupBoxColHdrBorderColor)) g.DrawRectangle(pen, r.Left, r.Top, r.Width - 1, r.Height - 1);
                TextRenderer.DrawText(g, text, fHeader.Font, r, fHeader.ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.HorizontalCenter);
                box = new Rectangle(r.Right + 6, box.Top, Math.Max(0, box.Right - r.Right - 6), box.Height);
            }
        }

        private void PaintHeader(Graphics g)
        {
            var area = new Rectangle(fRowHdrArea.Left, fHeaderArea.Top, fRowHdrArea.Width + fHeaderArea.Width, fHeaderArea.Height);
            using (var b = new SolidBrush(fHeader.BackColor)) g.FillRectangle(b, area);
            var clip = g.Clip;
            g.SetClip(fHeaderArea);
            foreach (var col in VisibleCols())
            {
                var r = HdrCellBounds(col);
                if (r.Right < fHeaderArea.Left || r.Left > fHeaderArea.Right) continue;
                DrawColHdr(g, col, r, false, true, true, true);
                using (var pen = fHeaderVGridLinesStyle.CreatePen()) if (pen != null) g.DrawLine(pen, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1);
            }
            g.Clip = clip;
            using (var pen = fHeaderSeparatingLine.CreatePen()) if (pen != null) g.DrawLine(pen, area.Left, area.Bottom - 1, area.Right, area.Bottom - 1);
        }

        /// <summary>One column header cell: its background, combo button, sort arrow and text.</summary>
        private void DrawColHdr(Graphics g, iGColData col, Rectangle r, bool fill, bool sortInfo, bool comboButton, bool onScreen)
        {
            var own = col.HdrCell(0).Style;
            var style = col.ColHdrStyle ?? new iGColHdrStyle();
            if (own != null)
                style = new iGColHdrStyle
                {
                    BackColor = own.BackColor.IsEmpty ? style.BackColor : own.BackColor, ForeColor = own.ForeColor.IsEmpty ? style.ForeColor : own.ForeColor,
                    Font = own.Font ?? style.Font, TextAlign = own.TextAlign == iGContentAlignment.NotSet ? style.TextAlign : own.TextAlign,
                    SortInfoVisible = own.SortInfoVisible && style.SortInfoVisible
                };
            var back = style.BackColor.IsEmpty ? (fill ? fHeader.BackColor : Color.Empty) : style.BackColor;
            if (!back.IsEmpty) using (var b = new SolidBrush(back)) g.FillRectangle(b, r);
            var hdr = col.HdrCell(0);
            var textRect = Rectangle.Inflate(r, -3, 0);
            if (hdr.DropDownControl != null && comboButton)
            {
                var btn = ComboButtonBounds(r);
                textRect.Width -= btn.Width;
                var state = onScreen && fColHdrDrawnHot.ColIndex == col.Index ? iGControlState.Hot : iGControlState.Normal;
                if (onScreen && fOpenDropDown == hdr.DropDownControl) state |= iGControlState.Pressed;
                var args = new iGCustomDrawComboButtonEventArgs(g, btn, 0, col.Index, state);
                if (CustomDrawColHdrComboButton != null) CustomDrawColHdrComboButton(this, args);
                if (args.DoDefault) ControlPaint.DrawComboButton(g, btn, (state & iGControlState.Pressed) != 0 ? ButtonState.Pushed : ButtonState.Normal);
            }
            var sort = fSortObject.Find(col);
            if (sortInfo && sort != null && style.SortInfoVisible && sort.SortOrder != iGSortOrder.None)
            {
                int ax = textRect.Right - 10, ay = r.Top + r.Height / 2;
                textRect.Width -= 12;
                var pts = sort.SortOrder == iGSortOrder.Ascending
                    ? new[] { new Point(ax, ay + 3), new Point(ax + 8, ay + 3), new Point(ax + 4, ay - 3) }
                    : new[] { new Point(ax, ay - 3), new Point(ax + 8, ay - 3), new Point(ax + 4, ay + 3) };
                g.FillPolygon(SystemBrushes.ControlDarkDark, pts);
            }
            TextRenderer.DrawText(g, Convert.ToString(hdr.Value), style.Font ?? fHeader.Font, textRect, style.ForeColor.IsEmpty ? fHeader.ForeColor : style.ForeColor,
                AlignFlags(style.TextAlign == iGContentAlignment.NotSet ? iGContentAlignment.MiddleLeft : style.TextAlign) | TextFormatFlags.EndEllipsis | TextFormatFlags.NoPrefix);
        }

        private void PaintRows(Graphics g)
        {
            bool focused = Focused || (fEditor != null && fEditor.Focused);
            var cols = VisibleCols().ToList();
            var clip = g.Clip;
            foreach (var t in ShownRows())
            {
                var row = t.Item1;
                int y = t.Item2;
                var rowRect = new Rectangle(fCellsArea.Left, y, fCellsArea.Width, row.Height);
                if (fRowHeader.Visible) PaintRowHdr(g, row, new Rectangle(fRowHdrArea.Left, y, fRowHdrArea.Width, row.Height));
                g.SetClip(fCellsArea);
                if (row.Type != iGRowType.Normal) { PaintGroupRow(g, row, rowRect); g.Clip = clip; continue; }
                int x = fCellsArea.Left - fHScrollBar.fBar.Value;
                foreach (var col in cols)
                {
                    var r = new Rectangle(x, y, col.Width, row.Height);
                    x += col.Width;
                    if (r.Right < fCellsArea.Left || r.Left > fCellsArea.Right) continue;
                    PaintCell(g, row.Cells[col.Index], r, focused);
                    using (var pen = fVGridLinesStyle.CreatePen())
                        if (pen != null && (fGridLinesMode == iGGridLinesMode.Vertical || fGridLinesMode == iGGridLinesMode.Both))
                            g.DrawLine(pen, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1);
                }
                using (var pen = (row.Index == fRowCount - 1 ? fHLastRowGridLineStyle : fHGridLinesStyle).CreatePen())
                    if (pen != null && (fGridLinesMode == iGGridLinesMode.Horizontal || fGridLinesMode == iGGridLinesMode.Both))
                        g.DrawLine(pen, fCellsArea.Left, rowRect.Bottom - 1, Math.Min(x, fCellsArea.Right), rowRect.Bottom - 1);
                if (fRowMode && fCurCell.Row == row && focused && fFocusRect && !fRowModeHasCurCell)
                    ControlPaint.DrawFocusRectangle(g, new Rectangle(rowRect.Left, rowRect.Top, Math.Min(x, rowRect.Right) - rowRect.Left, rowRect.Height - 1));
                g.Clip = clip;
            }
        }

        private void PaintRowHdr(Graphics g, iGRowData row, Rectangle r)
        {
            using (var b = new SolidBrush(fRowHeader.BackColor)) g.FillRectangle(b, r);
            using (var pen = fRowHeader.HGridLinesStyle.CreatePen()) if (pen != null) g.DrawLine(pen, r.Left, r.Bottom - 1, r.Right, r.Bottom - 1);
            using (var pen = fRowHeader.VGridLinesStyle.CreatePen()) if (pen != null) g.DrawLine(pen, r.Right - 1, r.Top, r.Right - 1, r.Bottom);
            if (fCurCell.Row == row)
            {
                int cx = r.Left + r.Width / 2, cy = r.Top + r.Height / 2;
                g.FillPolygon(SystemBrushes.ControlText, new[] { new Point(cx - 2, cy - 4), new Point(cx + 2, cy), new Point(cx - 2, cy + 4) });
            }
        }

        private Rectangle TreeButtonBounds(iGRowData row, Rectangle rowRect)
        {
            int x = rowRect.Left - fHScrollBar.fBar.Value + row.Level * fLevelIndent + 4;
            return new Rectangle(x, rowRect.Top + (rowRect.Height - cTreeButtonSize) / 2, cTreeButtonSize, cTreeButtonSize);
        }

        private void PaintGroupRow(Graphics g, iGRowData row, Rectangle rowRect)
        {
            var text = RowTextCell(row);
            var back = EffectiveBackColor(text);
            bool sel = row.Selected || (fRowMode && fCurCell.Row == row);
            using (var b = new SolidBrush(sel ? SelBack(true) : back.IsEmpty ? SystemColors.Control : back)) g.FillRectangle(b, rowRect);
            var btn = TreeButtonBounds(row, rowRect);
            g.FillRectangle(SystemBrushes.Window, btn);
            g.DrawRectangle(SystemPens.ControlDark, btn);
            g.DrawLine(SystemPens.ControlText, btn.Left + 2, btn.Top + btn.Height / 2, btn.Right - 2, btn.Top + btn.Height / 2);
            if (!row.Expanded) g.DrawLine(SystemPens.ControlText, btn.Left + btn.Width / 2, btn.Top + 2, btn.Left + btn.Width / 2, btn.Bottom - 2);
            var tr = new Rectangle(btn.Right + 4, rowRect.Top, rowRect.Right - btn.Right - 4, rowRect.Height);
            TextRenderer.DrawText(g, CellText(text), EffectiveFont(text), tr, sel ? SelFore(true) : EffectiveForeColor(text), TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis | TextFormatFlags.NoPrefix);
            using (var pen = fGroupRowsGridLinesStyle.CreatePen()) if (pen != null) g.DrawLine(pen, rowRect.Left, rowRect.Bottom - 1, rowRect.Right, rowRect.Bottom - 1);
        }

        private Color SelBack(bool rows)
        {
            bool f = Focused;
            Color c = rows ? (f ? fSelRowsBackColor : fSelRowsBackColorNoFocus) : Color.Empty;
            return c.IsEmpty ? (f ? fSelCellsBackColor : fSelCellsBackColorNoFocus) : c;
        }

        private Color SelFore(bool rows)
        {
            bool f = Focused;
            Color c = rows ? (f ? fSelRowsForeColor : fSelRowsForeColorNoFocus) : Color.Empty;
            return c.IsEmpty ? (f ? fSelCellsForeColor : fSelCellsForeColorNoFocus) : c;
        }

        private void PaintCell(Graphics g, iGCellData cell, Rectangle r, bool focused)
        {
            bool current = fCurCell.Row == cell.Row && (fRowMode || fCurCell.Col == cell.Col);
            bool sel = fHighlightSelCells && (fRowMode ? cell.Row.Selected : cell.Selected || cell.Row.Selected);
            Color back = EffectiveBackColor(cell);
            if (back.IsEmpty) back = cell.Row.Index % 2 == 0 ? fBackColorEvenRows : fBackColorOddRows;
            if (back.IsEmpty) back = BackColor;
            Color fore = EffectiveForeColor(cell);
            if (sel) { back = SelBack(fRowMode || cell.Row.Selected); fore = SelFore(fRowMode || cell.Row.Selected); }
            var curBack = focused ? fCurCellBackColor : fCurCellBackColorNoFocus;
            var curFore = focused ? fCurCellForeColor : fCurCellForeColorNoFocus;
            if (current && (!fRowMode || fRowModeHasCurCell ? fCurCell.Col == cell.Col : false))
            {
                if (!curBack.IsEmpty) back = curBack;
                if (!curFore.IsEmpty) fore = curFore;
            }
            using (var b = new SolidBrush(back)) g.FillRectangle(b, r);
            if (fEditCell.Row == cell.Row && fEditCell.Col == cell.Col && fEditor != null && fEditor.Visible) return;
            DrawCellContent(g, cell, r, fore);
            if (current && focused && fFocusRect && !fRowMode) ControlPaint.DrawFocusRectangle(g, new Rectangle(r.Left, r.Top, r.Width - 1, r.Height - 1));
        }

        /// <summary>A cell's contents (custom drawing, check box, or image and text) within its bounds.</summary>
        private void DrawCellContent(Graphics g, iGCellData cell, Rectangle r, Color fore)
        {
            var content = Rectangle.Inflate(r, -2, 0);
            var indent = Effective(cell, s => s.ContentIndent, i => i != null, null);
            if (indent != null) content = new Rectangle(content.Left + indent.Left, content.Top + indent.Top, content.Width - indent.Left - indent.Right, content.Height - indent.Top - indent.Bottom);
            if ((EffectiveCustomDraw(cell) & iGCustomDrawFlags.Foreground) != 0 && CustomDrawCellForeground != null)
                CustomDrawCellForeground(this, new iGCustomDrawCellEventArgs(g, r, cell.Row.Index, cell.ColIndex));
            else if (EffectiveType(cell) == iGCellType.Check)
            {
                var box = AlignBox(content, new Size(13, 13), EffectiveImageAlign(cell));
                var state = CheckStateOf(cell);
                ControlPaint.DrawCheckBox(g, box, state == CheckState.Checked ? ButtonState.Checked : state == CheckState.Indeterminate ? ButtonState.Checked | ButtonState.Inactive : ButtonState.Normal);
            }
            else
            {
                var images = Effective(cell, s => s.ImageList, l => l != null, fImageList);
                if (cell.ImageIndex >= 0 && images != null && cell.ImageIndex < images.Images.Count)
                {
                    var box = AlignBox(content, images.ImageSize, EffectiveImageAlign(cell));
                    g.DrawImage(images.Images[cell.ImageIndex], box);
                    content = new Rectangle(box.Right + 2, content.Top, Math.Max(0, content.Right - box.Right - 2), content.Height);
                }
                var flags = AlignFlags(EffectiveTextAlign(cell)) | TextFormatFlags.NoPrefix;
                var sf = Effective(cell, s => s.TextFormatFlags, f => f != iGStringFormatFlags.NotSet, iGStringFormatFlags.None);
                flags |= (sf & iGStringFormatFlags.WordWrap) != 0 ? TextFormatFlags.WordBreak : TextFormatFlags.EndEllipsis | TextFormatFlags.SingleLine;
                TextRenderer.DrawText(g, CellText(cell), EffectiveFont(cell), content, fore, flags);
            }
        }

        private void PaintFooter(Graphics g)
        {
            using (var b = new SolidBrush(fFooterBackColor)) g.FillRectangle(b, fFooterArea);
            using (var pen = fFooterSeparatingLine.CreatePen()) if (pen != null) g.DrawLine(pen, fFooterArea.Left, fFooterArea.Top, fFooterArea.Right, fFooterArea.Top);
            int rowH = fFooterArea.Height / Math.Max(1, fFooterRowCount);
            var clip = g.Clip;
            g.SetClip(new Rectangle(fCellsArea.Left, fFooterArea.Top, fCellsArea.Width, fFooterArea.Height));
            foreach (var col in VisibleCols())
            {
                int x = ColX(col);
                for (int fr = 0; fr < fFooterRowCount; fr++)
                {
                    var v = fFooter.Cells(fr, col.Index).Value;
                    if (v == null) continue;
                    string text = v is decimal && col.CellStyle.FormatString != null ? string.Format(col.CellStyle.FormatString, v) : Convert.ToString(v);
                    TextRenderer.DrawText(g, text, fFooter.Font, new Rectangle(x + 2, fFooterArea.Top + fr * rowH, col.Width - 4, rowH), fFooterForeColor,
                        TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis | TextFormatFlags.NoPrefix);
                }
            }
            g.Clip = clip;
        }

        private void PaintCustomButton(Graphics g, Rectangle r, iGScrollBarCustomButton b)
        {
            ControlPaint.DrawButton(g, r, b.Enabled ? ButtonState.Normal : ButtonState.Inactive);
            var images = fScrollBarSettings.ImageList;
            if (images != null && b.ImageIndex >= 0 && b.ImageIndex < images.Images.Count)
                g.DrawImage(images.Images[b.ImageIndex], AlignBox(r, images.ImageSize, iGContentAlignment.MiddleCenter));
        }

        private static Rectangle AlignBox(Rectangle area, Size size, iGContentAlignment align)
        {
            int x, y;
            switch (align)
            {
                case iGContentAlignment.TopCenter: case iGContentAlignment.MiddleCenter: case iGContentAlignment.BottomCenter: x = area.Left + (area.Width - size.Width) / 2; break;
                case iGContentAlignment.TopRight: case iGContentAlignment.MiddleRight: case iGContentAlignment.BottomRight: x = area.Right - size.Width; break;
                default: x = area.Left; break;
            }
            switch (align)
            {
                case iGContentAlignment.TopLeft: case iGContentAlignment.TopCenter: case iGContentAlignment.TopRight: y = area.Top; break;
                case iGContentAlignment.BottomLeft: case iGContentAlignment.BottomCenter: case iGContentAlignment.BottomRight: y = area.Bottom - size.Height; break;
                default: y = area.Top + (area.Height - size.Height) / 2; break;
            }
            return new Rectangle(new Point(x, y), size);
        }

        private static TextFormatFlags AlignFlags(iGContentAlignment a)
        {
            TextFormatFlags f;
            switch (a)
            {
                case iGContentAlignment.TopCenter: case iGContentAlignment.MiddleCenter: case iGContentAlignment.BottomCenter: f = TextFormatFlags.HorizontalCenter; break;
                case iGContentAlignment.TopRight: case iGContentAlignment.MiddleRight: case iGContentAlignment.BottomRight: f = TextFormatFlags.Right; break;
                default: f = TextFormatFlags.Left; break;
            }
            switch (a)
            {
                case iGContentAlignment.TopLeft: case iGContentAlignment.TopCenter: case iGContentAlignment.TopRight: return f | TextFormatFlags.Top;
                case iGContentAlignment.BottomLeft: case iGContentAlignment.BottomCenter: case iGContentAlignment.BottomRight: return f | TextFormatFlags.Bottom;
                default: return f | TextFormatFlags.VerticalCenter;
            }
        }

        /// <summary>A check cell's state from its value: bool, CheckState or a number (2 = indeterminate when three-state).</summary>
        private CheckState CheckStateOf(iGCellData cell)
        {
            var v = cell.Value;
            if (v is bool) return (bool)v ? CheckState.Checked : CheckState.Unchecked;
            if (v is CheckState) return (CheckState)v;
            if (IsNumber(v))
            {
                var n = Convert.ToDecimal(v);
                if (n == 0) return CheckState.Unchecked;
                return n == 2 && (EffectiveTypeFlags(cell) & iGCellTypeFlags.ThreeState) != 0 ? CheckState.Indeterminate : CheckState.Checked;
            }
            return CheckState.Unchecked;
        }

        #endregion

        #region Mouse

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (CanFocus && !Focused && !(fEditor != null && fEditor.Focused)) Focus();
            UpdateLayout();
            fMouseData = iGMouseEventsData.Empty;
            fMouseData.DownPoint = e.Location;
            foreach (var t in fCustomButtonRects)
                if (t.Item1.Contains(e.Location)) { if (t.Item2.Enabled) PerformAction(t.Item2.Action); return; }
            if (fHeaderVisible && fHeaderArea.Contains(e.Location))
            {
                var col = HdrColAt(e.X);
                if (col == null) return;
                var r = HdrCellBounds(col);
                if (col.AllowSizing && Math.Abs(e.X - r.Right) <= 3) { fResizingCol = col.Index; fResizeStartX = e.X; fResizeStartWidth = col.Width; return; }
                if (col.HdrCell(0).DropDownControl != null && ComboButtonBounds(r).Contains(e.Location)) { RequestEditColHdr(0, col.Index); return; }
                fMouseData.Area = iGMouseArea.Header;
                fMouseData.ColIndex = col.Index;
                return;
            }
            if (fRowHeader.Visible && fRowHdrArea.Contains(e.Location))
            {
                int top, h;
                var row = RowFromY(e.Y, out top, out h);
                if (row == null) return;
                fMouseData.Area = iGMouseArea.RowHdr;
                fMouseData.RowIndex = row.Index;
                int col = fCurCell.Col != null && fCurCell.Col.Index >= 0 ? fCurCell.Col.Index : FirstVisibleColIndex();
                MoveCurCell(col >= 0 ? row.Cells[col] : row.Cell(-1), true, ModifierKeys == Keys.Control, ModifierKeys == Keys.Shift);
                return;
            }
            if (fCellsArea.Contains(e.Location))
            {
                int top, h;
                var row = RowFromY(e.Y, out top, out h);
                if (row == null) return;
                if (row.Type != iGRowType.Normal)
                {
                    if (TreeButtonBounds(row, new Rectangle(fCellsArea.Left, top, fCellsArea.Width, h)).Contains(e.Location)) SetExpanded(row, !row.Expanded);
                    int c0 = FirstVisibleColIndex();
                    MoveCurCell(c0 >= 0 ? row.Cells[c0] : row.Cell(-1), true, false, false);
                    return;
                }
                var cell = CellFromPoint(e.Location);
                if (cell == null) return;
                fMouseData.Area = iGMouseArea.Cells;
                fMouseData.RowIndex = cell.Row.Index;
                fMouseData.ColIndex = cell.ColIndex;
                bool wasCurrent = fCurCell.Row == cell.Row && fCurCell.Col == cell.Col;
                if (e.Button == MouseButtons.Left || !(fRowMode ? cell.Row.Selected : cell.Selected))
                    MoveCurCell(cell, true, ModifierKeys == Keys.Control, ModifierKeys == Keys.Shift);
                if (e.Button != MouseButtons.Left || ModifierKeys != Keys.None) return;
                if (EffectiveType(cell) == iGCellType.Check)
                {
                    if (AlignBox(Rectangle.Inflate(CellBounds(cell), -2, 0), new Size(13, 13), EffectiveImageAlign(cell)).Contains(e.Location)) ToggleCheck(cell);
                }
                else if (EffectiveDropDown(cell) != null && !EffectiveReadOnly(cell)) OpenCellDropDown(cell);
                else if (wasCurrent && (fSingleClickEdit || Effective(cell, s => s.SingleClickEdit, b => b != iGBool.NotSet, iGBool.False) == iGBool.True))
                    StartEdit(cell, '\0');
            }
        }

        private iGColData HdrColAt(int x)
        {
            foreach (var c in VisibleCols())
            {
                var r = HdrCellBounds(c);
                if (x >= r.Left && x < r.Right + 3) return c;
            }
            return null;
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (fResizingCol >= 0) { ColData(fResizingCol).Width = Math.Max(4, fResizeStartWidth + e.X - fResizeStartX); LayoutChanged(); return; }
            if (fMouseData.Area == iGMouseArea.Cells && e.Button == MouseButtons.Left && !fMouseData.DragStarted
                && (Math.Abs(e.X - fMouseData.DownPoint.X) > fStartDragCellDelta || Math.Abs(e.Y - fMouseData.DownPoint.Y) > fStartDragCellDelta))
            {
                fMouseData.DragStarted = true;
                OnStartDragCell(new iGStartDragCellEventArgs(fMouseData.RowIndex, fMouseData.ColIndex));
                return;
            }
            UpdateToolTip(e.Location);
        }

        private void UpdateToolTip(Point p)
        {
            object target = null;
            string text = null;
            if (fHeaderVisible && fHeaderArea.Contains(p))
            {
                var col = HdrColAt(p.X);
                var hot = col == null ? iGColHdrNavigator.Empty : new iGColHdrNavigator(0, col.Index);
                if (fOpenDropDown == null && hot.ColIndex != fColHdrDrawnHot.ColIndex) { fColHdrDrawnHot = hot; Invalidate(fHeaderArea); }
                if (col != null && col.HdrCell(0).DropDownControl != null && ComboButtonBounds(HdrCellBounds(col)).Contains(p))
                {
                    target = col;
                    if (fToolTipTarget != target)
                    {
                        var a = new iGRequestElemControlToolTipTextEventArgs(0, col.Index);
                        RequestColHdrElemControlToolTipText?.Invoke(this, a);
                        text = a.Text;
                    }
                }
            }
            else
            {
                if (fOpenDropDown == null && !fColHdrDrawnHot.IsEmpty) { fColHdrDrawnHot = iGColHdrNavigator.Empty; Invalidate(fHeaderArea); }
                var cell = CellFromPoint(p);
                target = cell;
                if (cell != null && fToolTipTarget != target)
                {
                    var a = new iGRequestCellToolTipTextEventArgs(cell.Row.Index, cell.ColIndex);
                    RequestCellToolTipText?.Invoke(this, a);
                    text = a.Text;
                }
            }
            if (fToolTipTarget == target) return;
            fToolTipTarget = target;
            fGridToolTip.SetToolTip(this, text ?? string.Empty);
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            base.OnMouseLeave(e);
            if (fOpenDropDown == null && !fColHdrDrawnHot.IsEmpty) { fColHdrDrawnHot = iGColHdrNavigator.Empty; Invalidate(); }
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (fResizingCol >= 0) { fResizingCol = -1; return; }
            var down = fMouseData;
            fMouseData = iGMouseEventsData.Empty;
            if (down.Area == iGMouseArea.Header && fHeaderArea.Contains(e.Location))
            {
                var col = HdrColAt(e.X);
                if (col == null || col.Index != down.ColIndex) return;
                var args = new iGColHdrClickEventArgs(0, col.Index, e.Button);
                OnColHdrClick(args);
                if (args.DoDefault && e.Button == MouseButtons.Left && fHeaderAllowPress && col.SortType != iGSortType.None) SortByHeader(col, ModifierKeys == Keys.Control);
                return;
            }
            if (down.Area == iGMouseArea.Cells)
            {
                var cell = CellFromPoint(e.Location);
                int row = cell == null ? down.RowIndex : cell.Row.Index, col = cell == null ? down.ColIndex : cell.ColIndex;
                OnCellMouseUp(new iGCellMouseUpEventArgs(row, col, e.Location, e.Button));
                if (cell != null && cell.Row.Index == down.RowIndex && cell.ColIndex == down.ColIndex && !down.DragStarted)
                    OnCellClick(new iGCellClickEventArgs(row, col, e.Button));
            }
        }

        protected override void OnMouseDoubleClick(MouseEventArgs e)
        {
            base.OnMouseDoubleClick(e);
            var cell = CellFromPoint(e.Location);
            if (cell == null)
            {
                int top, h;
                var row = RowFromY(e.Y, out top, out h);
                if (row != null && row.Type != iGRowType.Normal) SetExpanded(row, !row.Expanded);
                return;
            }
            if (fCurCell.Row == cell.Row && fCurCell.Col == cell.Col && EffectiveType(cell) == iGCellType.Text && EffectiveDropDown(cell) == null) StartEdit(cell, '\0');
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            base.OnMouseWheel(e);
            fVScrollBar.Value -= Math.Sign(e.Delta) * SystemInformation.MouseWheelScrollLines;
        }

        /// <summary>A header click: sorts by the column, the other way when it is already the sort (Ctrl: adds it).</summary>
        private void SortByHeader(iGColData col, bool add)
        {
            var cur = fSortObject.Find(col);
            var order = cur == null ? (col.SortOrder == iGSortOrder.None ? iGSortOrder.Ascending : col.SortOrder)
                : cur.SortOrder == iGSortOrder.Ascending ? iGSortOrder.Descending : iGSortOrder.Ascending;
            if (!add) fSortObject.Clear();
            fSortObject.Add(col.Index, order);
            Sort();
        }

        #endregion

        #region Keys

        protected override bool IsInputKey(Keys keyData)
        {
            switch (keyData & Keys.KeyCode)
            {
                case Keys.Up: case Keys.Down: case Keys.Left: case Keys.Right: case Keys.PageUp: case Keys.PageDown: case Keys.Home: case Keys.End:
                    return true;
                case Keys.Tab: return fProcessTab;
                case Keys.Enter: return fProcessEnter;
            }
            return base.IsInputKey(keyData);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.Handled) return;
            bool ctrl = e.Control;
            switch (e.KeyCode)
            {
                case Keys.Up: Navigate(iGActions.GoPrevRow, e.Shift); break;
                case Keys.Down: Navigate(iGActions.GoNextRow, e.Shift); break;
                case Keys.Left: Navigate(iGActions.GoPrevCol, false); break;
                case Keys.Right: Navigate(iGActions.GoNextCol, false); break;
                case Keys.PageUp: Navigate(iGActions.GoPrevPage, e.Shift); break;
                case Keys.PageDown: Navigate(iGActions.GoNextPage, e.Shift); break;
                case Keys.Home: Navigate(ctrl ? iGActions.GoFirstRow : iGActions.GoFirstCol, e.Shift); break;
                case Keys.End: Navigate(ctrl ? iGActions.GoLastRow : iGActions.GoLastCol, e.Shift); break;
                case Keys.Tab: if (fProcessTab) Navigate(e.Shift ? iGActions.GoPrevCol : iGActions.GoNextCol, false); break;
                case Keys.F2: if (!fCurCell.IsEmpty && fCurCell.Col != null) StartEdit(fCurCell.Row.Cell(fCurCell.ColIndex), '\0'); break;
                case Keys.Space:
                    if (!fCurCell.IsEmpty && fCurCell.Col != null && fCurCell.Col.Index >= 0 && EffectiveType(fCurCell.Row.Cells[fCurCell.Col.Index]) == iGCellType.Check)
                        ToggleCheck(fCurCell.Row.Cells[fCurCell.Col.Index]);
                    break;
                case Keys.A: if (ctrl && MultiSelect) PerformAction(fRowMode ? iGActions.SelectAllRows : iGActions.SelectAllCells); break;
                default: return;
            }
            e.Handled = true;
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (e.Handled || char.IsControl(e.KeyChar) || e.KeyChar == ' ') return;
            if (!fCurCell.IsEmpty && fCurCell.Col != null && fCurCell.Col.Index >= 0)
            {
                var cell = fCurCell.Row.Cells[fCurCell.Col.Index];
                if (EffectiveType(cell) == iGCellType.Text && EffectiveDropDown(cell) == null) { StartEdit(cell, e.KeyChar); e.Handled = true; }
            }
        }

        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); Invalidate(); }
        protected override void OnLostFocus(EventArgs e) { base.OnLostFocus(e); Invalidate(); }

        #endregion

        #region Actions

        /// <summary>Moves the current cell as an action or a key asks; extend (Shift) widens the selection.</summary>
        private void Navigate(iGActions action, bool extend)
        {
            var d = Displayed();
            if (d.Count == 0) return;
            var cols = VisibleCols().ToList();
            int pos = fCurCell.IsEmpty ? -1 : d.IndexOf(fCurCell.Row);
            int colPos = fCurCell.Col == null ? 0 : Math.Max(0, cols.IndexOf(fCurCell.Col));
            int page = Math.Max(1, fVScrollBar.fBar.LargeChange);
            switch (action)
            {
                case iGActions.GoNextRow: pos = Math.Min(d.Count - 1, pos + 1); break;
                case iGActions.GoPrevRow: pos = Math.Max(0, pos - 1); break;
                case iGActions.GoNextPage: pos = Math.Min(d.Count - 1, pos + page); break;
                case iGActions.GoPrevPage: pos = Math.Max(0, pos - page); break;
                case iGActions.GoFirstRow: pos = 0; break;
                case iGActions.GoLastRow: pos = d.Count - 1; break;
                case iGActions.GoNextCol: colPos = Math.Min(cols.Count - 1, colPos + 1); break;
                case iGActions.GoPrevCol: colPos = Math.Max(0, colPos - 1); break;
                case iGActions.GoFirstCol: colPos = 0; break;
                case iGActions.GoLastCol: colPos = cols.Count - 1; break;
                case iGActions.GoFirstCell: pos = 0; colPos = 0; break;
                case iGActions.GoLastCell: pos = d.Count - 1; colPos = cols.Count - 1; break;
            }
            if (pos < 0) pos = 0;
            var row = d[pos];
            var cell = cols.Count == 0 ? row.Cell(-1) : row.Cells[cols[Math.Max(0, colPos)].Index];
            MoveCurCell(cell, true, false, extend);
        }

        /// <summary>Performs an action as the user would (moving, selecting, expanding, scrolling).</summary>
        public void PerformAction(iGActions action)
        {
            switch (action)
            {
                case iGActions.GoNextRow: case iGActions.GoPrevRow: case iGActions.GoNextPage: case iGActions.GoPrevPage:
                case iGActions.GoFirstRow: case iGActions.GoLastRow: case iGActions.GoNextCol: case iGActions.GoPrevCol:
                case iGActions.GoFirstCol: case iGActions.GoLastCol: case iGActions.GoFirstCell: case iGActions.GoLastCell:
                    Navigate(action, false); break;
                case iGActions.ActionMoveFirst: case iGActions.FirstRow: case iGActions.GoFarFirstRow: case iGActions.SelectFirstCell:
                case iGActions.GotoFirstCell: case iGActions.FirstCell: case iGActions.MoveCurCellToHome: case iGActions.Home: case iGActions.Top:
                    Navigate(iGActions.GoFirstRow, false); break;
                case iGActions.ActionMoveLast: case iGActions.LastRow: case iGActions.GoFarLastRow: case iGActions.SelectLastCell:
                case iGActions.GotoLastCell: case iGActions.LastCell: case iGActions.MoveCurCellToEnd: case iGActions.End:
                case iGActions.Bottom: case iGActions.NavigateBottom:
                    Navigate(iGActions.GoLastRow, false); break;
                case iGActions.GoFirstCellInCurrentRow: Navigate(iGActions.GoFirstCol, false); break;
                case iGActions.PageDown: Navigate(iGActions.GoNextPage, false); break;
                case iGActions.PageUp: Navigate(iGActions.GoPrevPage, false); break;
                case iGActions.ScrollDownOneCell: case iGActions.ScrollOneDown: case iGActions.ScrollToNextRow: fVScrollBar.Value += 1; break;
                case iGActions.ScrollUpOneCell: case iGActions.ScrollOneUp: case iGActions.ScrollToPrevRow: fVScrollBar.Value -= 1; break;
                case iGActions.ScrollToBegin: case iGActions.ScrollToFirstRow: case iGActions.ScrollToHome: fVScrollBar.Value = 0; break;
                case iGActions.ScrollToEnd: case iGActions.ScrollToLastRow: fVScrollBar.Value = fVScrollBar.Maximum; break;
                case iGActions.ScrollRowIntoView: case iGActions.ScrollToColumn: if (!fCurCell.IsEmpty) EnsureRowVisible(fCurCell.Row); break;
                case iGActions.FocusCurrentCell: Focus(); if (!fCurCell.IsEmpty) EnsureRowVisible(fCurCell.Row); break;
                case iGActions.SelectAllRows: case iGActions.SelectAllCells: case iGActions.SelectRange:
                    SelectAll(action == iGActions.SelectAllCells && !fRowMode); break;
                case iGActions.DeselectAllRows: case iGActions.DeselectAllCells: case iGActions.ClearSelection: case iGActions.Deselect:
                    int before = SelectionStamp();
                    ClearRowSelection(); ClearCellSelection();
                    if (SelectionStamp() != before) OnSelectionChanged(EventArgs.Empty);
                    break;
                case iGActions.ToggleCellSelection:
                    // As a Ctrl+click on the current cell: with a single selection it stays selected.
                    if (!fCurCell.IsEmpty) { SelectByUser(fCurCell.Col != null ? fCurCell.Row.Cells[fCurCell.Col.Index] : fCurCell.Row.Cell(-1), true, false); OnSelectionChanged(EventArgs.Empty); }
                    break;
                case iGActions.ExpandAll: case iGActions.ExpandAllRows: case iGActions.GroupExpandAll: SetAllExpanded(true); break;
                case iGActions.CollapseAll: case iGActions.CollapseAllRows: case iGActions.GroupCollapseAll: SetAllExpanded(false); break;
                case iGActions.ExpandSelected:
                    foreach (var r in fSelectedRows.Concat(fCurCell.IsEmpty ? new iGRowData[0] : new[] { fCurCell.Row }).ToList())
                        if (r.Type != iGRowType.Normal) SetExpanded(r, true);
                    break;
                case iGActions.InvalidateAllCells: Invalidate(); break;
                case iGActions.ReSort: Sort(); break;
            }
        }

        private void SelectAll(bool cells)
        {
            if (!MultiSelect) return;
            int before = SelectionStamp();
            foreach (var r in Displayed())
            {
                if (!cells) SetRowSelected(r, true);
                else foreach (var c in r.Cells) if (c.Col.Visible && EffectiveSelectable(c)) SetCellSelected(c, true);
            }
            if (SelectionStamp() != before) OnSelectionChanged(EventArgs.Empty);
        }

        #endregion

        #region Editing

        [System.ComponentModel.Browsable(false)]
        public bool IsEditing { get { return fEditor != null && fEditor.Visible; } }

        private void EnsureEditor()
        {
            if (fEditor != null) return;
            fEditor = new TextBox { Visible = false, BorderStyle = System.Windows.Forms.BorderStyle.None, Multiline = false };
            fEditor.KeyDown += (s, e) =>
            {
                if (e.KeyCode == Keys.Enter) { CommitEditCurCell(); Focus(); e.Handled = e.SuppressKeyPress = true; }
                else if (e.KeyCode == Keys.Escape) { CancelEdit(); Focus(); e.Handled = e.SuppressKeyPress = true; }
            };
            fEditor.LostFocus += (s, e) => { if (fEditor.Visible) CommitEditCurCell(); };
            Controls.Add(fEditor);
        }

        private void MoveEditor()
        {
            if (fEditor == null || !fEditor.Visible || fEditCell.IsEmpty) return;
            var r = CellBounds(fEditCell.Row.Cells[fEditCell.Col.Index]);
            fEditor.Bounds = new Rectangle(r.Left + 2, r.Top + Math.Max(0, (r.Height - fEditor.PreferredHeight) / 2), Math.Max(10, r.Width - 4), fEditor.PreferredHeight);
        }

        /// <summary>Opens the text editor on a cell unless it is read-only or a RequestEdit handler says no.</summary>
        private bool StartEdit(iGCellData cell, char keyChar)
        {
            if (cell.Col == null || cell.Col.Index < 0 || cell.Row.Type != iGRowType.Normal || EffectiveReadOnly(cell)) return false;
            if (EffectiveType(cell) != iGCellType.Text) return false;
            CommitEditCurCell();
            var args = new iGRequestEditEventArgs(cell.Row.Index, cell.ColIndex, keyChar, keyChar != '\0' ? keyChar.ToString() : CellText(cell));
            RequestEdit?.Invoke(this, args);
            if (!args.DoDefault) return false;
            EnsureEditor();
            EnsureRowVisible(cell.Row);
            fEditCell = new iGCellNavigator(cell.Row, cell.Col);
            fEditor.Font = EffectiveFont(cell);
            fEditor.MaxLength = Effective(cell, s => s.MaxInputLength, n => n > 0, 32767);
            fEditor.Text = args.Text ?? string.Empty;
            fEditor.Visible = true;
            MoveEditor();
            fEditor.Focus();
            fEditor.SelectionStart = fEditor.Text.Length;
            Invalidate();
            return true;
        }

        /// <summary>Starts editing the current cell (as a click or F2 would).</summary>
        public bool RequestEditCurCell()
        {
            if (fCurCell.IsEmpty || fCurCell.Col == null || fCurCell.Col.Index < 0) return false;
            return StartEdit(fCurCell.Row.Cells[fCurCell.Col.Index], '\0');
        }

        /// <summary>Stores the editor's text in the cell being edited (through BeforeCommitEdit and AfterCommitEdit).</summary>
        public void CommitEditCurCell()
        {
            if (!IsEditing || fEditCell.IsEmpty) return;
            var cell = fEditCell.Row.Cells[fEditCell.Col.Index];
            string text = fEditor.Text;
            CloseEditor();
            object value;
            if (!TryParse(cell, text, out value)) return;
            CommitValue(cell, value);
        }

        private void CancelEdit()
        {
            if (IsEditing) CloseEditor();
        }

        private void CloseEditor()
        {
            fEditCell = iGCellNavigator.Empty;
            fEditor.Visible = false;
            Invalidate();
        }

        private bool TryParse(iGCellData cell, string text, out object value)
        {
            var old = cell.Value;
            if (text.Length == 0)
            {
                switch (Effective(cell, s => s.EmptyStringAs, e => e != iGEmptyStringAs.NotSet, iGEmptyStringAs.NotSet))
                {
                    case iGEmptyStringAs.DBNull: value = DBNull.Value; return true;
                    case iGEmptyStringAs.EmptyString: value = string.Empty; return true;
                    case iGEmptyStringAs.Zero: value = 0; break;
                    case iGEmptyStringAs.NotSet: value = old is DBNull ? (object)DBNull.Value : null; return true;
                    default: value = null; return true;
                }
            }
            else value = text;
            var type = Effective(cell, s => s.ValueType, t => t != null, null) ?? (old == null || old is DBNull ? typeof(string) : old.GetType());
            if (type == typeof(string) || type == typeof(object)) { value = value is string ? value : Convert.ToString(value); return true; }
            try
            {
                value = Convert.ChangeType(value, Nullable.GetUnderlyingType(type) ?? type, CultureInfo.CurrentCulture);
                return true;
            }
            catch (Exception ex) when (ex is FormatException || ex is InvalidCastException || ex is OverflowException)
            {
                // Text that does not fit the cell's type leaves the value as it was.
                System.Media.SystemSounds.Beep.Play();
                return false;
            }
        }

        private void CommitValue(iGCellData cell, object value)
        {
            var before = new iGBeforeCommitEditEventArgs(cell.Row.Index, cell.ColIndex, value);
            OnBeforeCommitEdit(before);
            if (before.Result == iGEditResult.Cancel) return;
            cell.Value = before.NewValue;
            CellChanged(cell);
            OnAfterCommitEdit(new iGAfterCommitEditEventArgs(cell.Row.Index, cell.ColIndex));
            if (fStaySorted && fSortObject.Count > 0) Sort();
        }

        /// <summary>A click (or Space) on an editable check cell: the next state, committed like an edit.</summary>
        private void ToggleCheck(iGCellData cell)
        {
            if (EffectiveReadOnly(cell)) return;
            var old = cell.Value;
            var state = CheckStateOf(cell);
            bool three = (EffectiveTypeFlags(cell) & iGCellTypeFlags.ThreeState) != 0;
            var next = state == CheckState.Unchecked ? CheckState.Checked : state == CheckState.Checked && three ? CheckState.Indeterminate : CheckState.Unchecked;
            object value;
            if (old is CheckState) value = next;
            else if (IsNumber(old)) value = Convert.ChangeType(next == CheckState.Checked ? 1 : next == CheckState.Indeterminate ? 2 : 0, old.GetType());
            else value = next == CheckState.Checked;
            CommitValue(cell, value);
        }

        #endregion

        #region Drop-downs

        private void ShowDropDown(IiGDropDownControl dd, Rectangle under, bool isHeader, iGCellData cell)
        {
            CloseDropDown();
            fOpenDropDownIsHeader = isHeader;
            fDropDownCell = cell;
            dd.OnShowing();
            var ctrl = dd.GetDropDownControl(this, Font, typeof(IiGDropDownControl));
            fDropDown = new ToolStripDropDown { AutoSize = false, Padding = Padding.Empty, Margin = Padding.Empty, AutoClose = true };
            var host = new ToolStripControlHost(ctrl) { AutoSize = false, Margin = Padding.Empty, Padding = Padding.Empty, Size = ctrl.Size };
            fDropDown.Items.Add(host);
            fDropDown.Size = ctrl.Size;
            fDropDown.Closed += DropDown_Closed;
            fOpenDropDown = dd;
            fDropDown.Show(this, new Point(RightToLeft == RightToLeft.Yes ? under.Right - ctrl.Width : under.Left, under.Bottom));
            dd.OnShow();
            Invalidate();
        }

        private void DropDown_Closed(object sender, ToolStripDropDownClosedEventArgs e)
        {
            var dd = fOpenDropDown;
            var cell = fDropDownCell;
            var popup = (ToolStripDropDown)sender;
            popup.Closed -= DropDown_Closed;
            popup.Items.Clear();
            if (fDropDown == popup) fDropDown = null;
            fOpenDropDown = null;
            fDropDownCell = null;
            if (fOpenDropDownIsHeader) fColHdrDrawnHot = iGColHdrNavigator.Empty;
            fOpenDropDownIsHeader = false;
            if (dd == null) return;
            dd.OnHide();
            if (cell != null && cell.Row.Index >= 0 && dd.SelectedItem != null && e.CloseReason != ToolStripDropDownCloseReason.Keyboard)
                CommitValue(cell, dd.GetItemValue(dd.SelectedItem));
            Invalidate();
        }

        private void CloseDropDown()
        {
            if (fDropDown != null) fDropDown.Close(ToolStripDropDownCloseReason.CloseCalled);
        }

        private void OpenCellDropDown(iGCellData cell)
        {
            var dd = EffectiveDropDown(cell);
            dd.SelectedItem = dd.GetItemByValue(cell.Value, true);
            ShowDropDown(dd, CellBounds(cell), false, cell);
        }

        /// <summary>Opens the drop-down of a column header cell (the combo button's action).</summary>
        public void RequestEditColHdr(int rowIndex, int colIndex)
        {
            var col = ColData(colIndex);
            var dd = col.HdrCell(rowIndex).DropDownControl;
            if (dd == null) return;
            CloseDropDown();
            fColHdrDrawnHot = new iGColHdrNavigator(rowIndex, colIndex);
            ShowDropDown(dd, HdrCellBounds(col), true, null);
        }

        /// <summary>Closes an open column header drop-down.</summary>
        public void CancelEditColHdr()
        {
            if (fOpenDropDownIsHeader) CloseDropDown();
        }

        #endregion
    }
}
