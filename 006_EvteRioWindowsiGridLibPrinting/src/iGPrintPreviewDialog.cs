/*
 * Shows a PrintDocument in a print preview window with a toolbar for printing, page setup, zoom,
 * page layout and page navigation. The preview is built lazily. The first paint of the preview
 * control, while its Document is still null, starts a one-shot timer. That timer's tick attaches
 * the document, hooks PrintPage and EndPrint to count pages, and refreshes the preview. EndPrint
 * then shows the page total and moves to page 1, and page setup clears the control's Document so
 * the same paint-and-timer path rebuilds the pages. The zoom level lives only in which item of the
 * zoom menu is checked, and page navigation reads the current page from the page text box.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing.Printing;
using System.Drawing;
using System.Windows.Forms;

namespace EvteRio.Windows.iGridLib.Printing
{
    /// <summary>
    /// A form. On which a printpreview is displayed.
    /// </summary>
    internal class iGPrintPreviewDialog : Form
    {
        /// <param name="printPreviewSettings">saved printpreview settings like zoom and window state.</param>
        public iGPrintPreviewDialog(PrintDocument document, CalcPageCountDelegate calcPageCount, iGPrintPreviewSettings printPreviewSettings, iGUIStrings uiStrings)
        {
            // Only document, calcPageCount and printPreviewSettings are validated, but
            // fUIStrings.PrintPreview is read further down, so uiStrings must be non-null as well.
            if (document == null)
                throw new ArgumentNullException("document");

            if (calcPageCount == null)
                throw new ArgumentNullException("calcPageCount");

            if (printPreviewSettings == null)
                throw new ArgumentNullException("printPreviewSettings");

            fDocument = document;
            fCalcPageCount = calcPageCount;
            fUIStrings = uiStrings;

            // With a 1 ms interval the print dialog opens on the next tick after the click handler
            // has returned; the tick handler stops the timer, so it fires once per click.
            fTimerShowPrintDialog.Interval = 1;
            fTimerShowPrintDialog.Tick += new EventHandler(fTimerShowPrintDialog_Tick);

            // InitializeComponent creates the menu items, buttons and preview control, so it must
            // run before any of them is touched below.
            InitializeComponent();

            // The icon is loaded from a manifest resource resolved relative to this type's
            // namespace.
            this.Icon = new Icon(this.GetType(), "Resources.PrintPreviewIcon.ico");

            base.WindowState = printPreviewSettings.WindowState;
            // Only the menu item matching the saved zoom is checked. An unlisted value leaves none
            // checked, so AdjustZoomBySelectedMenuItem changes nothing and both zoom buttons stay
            // enabled until the user picks a zoom.
            switch (printPreviewSettings.Zoom)
            {
                case iGPrintPreviewZoom.Auto:       fToolStripMenuItemZoomAuto.Checked = true; break;
                case iGPrintPreviewZoom.Percent500: fToolStripMenuItemZoom500.Checked  = true; break;
                case iGPrintPreviewZoom.Percent200: fToolStripMenuItemZoom200.Checked  = true; break;
                case iGPrintPreviewZoom.Percent150: fToolStripMenuItemZoom150.Checked  = true; break;
                case iGPrintPreviewZoom.Percent100: fToolStripMenuItemZoom100.Checked  = true; break;
                case iGPrintPreviewZoom.Percent75:  fToolStripMenuItemZoom75.Checked   = true; break;
                case iGPrintPreviewZoom.Percent50:  fToolStripMenuItemZoom50.Checked   = true; break;
                case iGPrintPreviewZoom.Percent25:  fToolStripMenuItemZoom25.Checked   = true; break;
                default:
                    break;
            }
            // Applies the checked item to the preview control, then sets the zoom buttons from the
            // same index; every zoom change repeats this pair in this order.
            AdjustZoomBySelectedMenuItem();
            AdjustZoomInOutButtons();

            // The designer captions are replaced with the supplied strings; fDocument_EndPrint
            // later appends the page total to OfPagesLabelText.
            iGUIStringsPrintPreview localSt = fUIStrings.PrintPreview;

            this.Text = localSt.Caption;

            fToolStripButtonPrint.ToolTipText = localSt.PrintButtonTip;
            fToolStripButtonPrintDialog.ToolTipText = localSt.PrintDialogButtonTip;
            fToolStripButtonPageSetup.ToolTipText = localSt.PageSetupButtonTip;
            fToolStripButtonZoomIn.ToolTipText = localSt.ZoomInButtonTip;
            fToolStripButtonZoomOut.ToolTipText = localSt.ZoomOutButtonTip;
            fToolStripDropDownButtonZoom.ToolTipText = localSt.ZoomDropDownButtonTip;
            fToolStripMenuItemZoomAuto.Text = localSt.ZoomAutoMenuItemText;
            fToolStripButtonViewPages1.ToolTipText = localSt.ViewPages1ButtonTip;
            fToolStripButtonViewPages2.ToolTipText = localSt.ViewPages2ButtonTip;
            fToolStripButtonViewPages3.ToolTipText = localSt.ViewPages3ButtonTip;
            fToolStripButtonViewPages4.ToolTipText = localSt.ViewPages4ButtonTip;
            fToolStripButtonViewPages6.ToolTipText = localSt.ViewPages6ButtonTip;

            fToolStripButtonPageFirst.ToolTipText = localSt.FirstPageButtonTip;
            fToolStripButtonPagePrevious.ToolTipText = localSt.PreviousPageButtonTip;
            fToolStripButtonPageNext.ToolTipText = localSt.NextPageButtonTip;
            fToolStripButtonPageLast.ToolTipText = localSt.LastPageButtonTip;
            fToolStripLabelPage.Text = localSt.PageLabelText;
            fToolStripTextBoxCurrentPage.ToolTipText = localSt.CurrentPageTextBoxTip;
            fToolStripLabelOfPages.Text = localSt.OfPagesLabelText;

            // The print dialog timer is not in the designer's components container, so it is
            // disposed here rather than in Dispose.
            this.FormClosed += new FormClosedEventHandler(iGPrintPreviewDialog_FormClosed);
        }

        void iGPrintPreviewDialog_FormClosed(object sender, FormClosedEventArgs e)
        {
            fTimerShowPrintDialog.Dispose();
        }

        /// <summary>
        /// Start print processing
        /// </summary>
        void myTimer_Tick(object sender, EventArgs e)
        {
            // Several paints can run before the first tick, and each starts its own timer. This
            // check lets only the first tick attach the document and hook the counting handlers,
            // so pages are not counted twice; every timer disposes itself after its one tick.
            if (fPrintPreviewControl.Document == null)
            {
                // The counter restarts because each regeneration after page setup prints the whole
                // document into the preview again.
                this.fPrintedPageCount = 0;
                fDocument.PrintPage += new PrintPageEventHandler(fDocument_PrintPage);
                fDocument.EndPrint += new PrintEventHandler(fDocument_EndPrint);
                // Assigning the document and invalidating the preview makes the control print it
                // into preview pages, raising PrintPage once per page and EndPrint at the end.
                fPrintPreviewControl.Document = fDocument;
                fPrintPreviewControl.InvalidatePreview();
            }
            (sender as Timer).Dispose();
        }

        /// <summary>
        /// Exclude before the first painting start print processing
        /// </summary>
        private void fPrintPreviewControl_Paint(object sender, PaintEventArgs e)
        {
            // A null Document marks a preview that still has to be built, both at first display
            // and after page setup cleared it. The build is put off to a 1 ms timer instead of
            // being started inside this paint handler.
            if (fPrintPreviewControl.Document == null)
            {
                //Start of the print processing
                System.Windows.Forms.Timer myTimer = new System.Windows.Forms.Timer();
                myTimer.Interval = 1;
                myTimer.Tick += new EventHandler(myTimer_Tick);
                myTimer.Start();
            }
        }

        
        /// <summary>
        /// Calculation of pages in preview mode
        /// </summary>
        void fDocument_PrintPage(object sender, PrintPageEventArgs e) 
        { 
            // Runs once for each page the preview prints; after EndPrint this is the total used
            // for the label, clamping and the Last button.
            fPrintedPageCount += 1; 
        }
        
        /// <summary>
        /// Initialization of the page counter
        /// </summary>
        void fDocument_EndPrint(object sender, PrintEventArgs e)
        {
            // Example: with OfPagesLabelText "of" and 5 pages printed, the label reads "of 5".
            this.fToolStripLabelOfPages.Text = fUIStrings.PrintPreview.OfPagesLabelText + " " + this.fPrintedPageCount.ToString();
            // Going to page 1 after every rebuild also re-enables or disables the navigation
            // buttons against the new total.
            NavigateToPage(/*pageToGo:*/ 1);
            // The handlers are removed so later prints from the Print button or the print dialog
            // leave the counter and label alone. Removal works with new delegate instances because
            // delegates for the same method and target compare equal.
            fDocument.EndPrint -= new PrintEventHandler(this.fDocument_EndPrint);
            fDocument.PrintPage -= new PrintPageEventHandler(this.fDocument_PrintPage);
        }

        private void fToolStripTextBoxCurrentPage_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')  // Aufruf der Seite unter Angabe von Seitennummer
            {
                int pageToGo;
                // Enter with an empty box goes to page 1. Otherwise the number is clamped to
                // 1..fPrintedPageCount: "0" becomes 1, "12" with 5 pages becomes 5, and text too
                // long for an int parses as 1 in CurrentPageNo.
                if (string.IsNullOrEmpty(fToolStripTextBoxCurrentPage.Text))
                {
                    pageToGo = 1;
                }
                else
                {
                    pageToGo = CurrentPageNo();
                    if (pageToGo < 1)
                        pageToGo = 1;
                    else if (pageToGo > fPrintedPageCount)
                        pageToGo = fPrintedPageCount;
                }
                NavigateToPage(pageToGo);
            }
            else  // Handle only digits 1, 2, ..., 9 (numeric keypad) and BackSpace (Del)
                e.Handled = !(char.IsDigit(e.KeyChar) || e.KeyChar == 8);
        }

        //---------------- Print preview navigation -----------------------
        private void AdjustPageNavigationButtons()
        {
            // Reads the page from the text box, so callers must set the text first. With a single
            // page, both button pairs are disabled.
            int pageNo = CurrentPageNo();
            fToolStripButtonPageFirst.Enabled = fToolStripButtonPagePrevious.Enabled = pageNo != 1;
            fToolStripButtonPageLast.Enabled = fToolStripButtonPageNext.Enabled = pageNo != fPrintedPageCount;
        }

        private void NavigateToPage(int pageToGo)
        {
            // The text is set first because AdjustPageNavigationButtons reads the box. StartPage
            // is zero-based, so page 3 gives StartPage 2. Nothing is clamped here; Previous and
            // Next rely on their buttons being disabled at the ends.
            fToolStripTextBoxCurrentPage.Text = pageToGo.ToString();
            AdjustPageNavigationButtons();
            fPrintPreviewControl.StartPage = pageToGo - 1;
        }

        /// <summary>
        /// Text in the box that is not a valid integer counts as page 1.
        /// </summary>
        private int CurrentPageNo()
        {
            int pageNo;
            return int.TryParse(fToolStripTextBoxCurrentPage.Text, out pageNo) ? pageNo : 1;
        }

        //---------------- Setting zoom -----------------------
        private void fToolStripMenuItemZoom_Click(object sender, EventArgs e)
        {
            // Every item is unchecked before the clicked one is checked, which keeps at most one
            // zoom checked, as GetCheckedZoomMenuItemIndex and the in/out steps expect.
            UnckeckAllZoomMenuItems();
            (sender as ToolStripMenuItem).Checked = true;
            AdjustZoomBySelectedMenuItem();
            AdjustZoomInOutButtons();
        }

        /// <summary>
        /// Zoom items run Auto, then 500% down to 25%, so zooming out moves to the next index. From
        /// Auto, or with nothing checked, it lands on 100%; at 25%, the last index, nothing
        /// changes. Example: 150% at index 3 becomes 100% at index 4.
        /// </summary>
        private void ZoomOut()
        {
            if (fToolStripMenuItemZoomAuto.Checked)
            {
                UnckeckAllZoomMenuItems();
                fToolStripMenuItemZoom100.Checked = true;
            }
            else
            {
                int checkedIx = GetCheckedZoomMenuItemIndex();
                if (checkedIx < 0)
                    fToolStripMenuItemZoom100.Checked = true;
                else if (checkedIx < fContextMenuStripZoom.Items.Count - 1)
                {
                    UnckeckAllZoomMenuItems();
                    (fContextMenuStripZoom.Items[checkedIx + 1] as ToolStripMenuItem).Checked = true;
                }
            }
            AdjustZoomBySelectedMenuItem();
            AdjustZoomInOutButtons();

        }

        /// <summary>
        /// Moves to the previous index but stops at index 1 (500%), so it never selects Auto at
        /// index 0. Auto or no selection jumps to 100%. Example: 75% at index 5 becomes 100% at
        /// index 4.
        /// </summary>
        private void ZoomIn()
        {
            if (fToolStripMenuItemZoomAuto.Checked)
            {
                UnckeckAllZoomMenuItems();
                fToolStripMenuItemZoom100.Checked = true;
            }
            else
            {
                int checkedIx = GetCheckedZoomMenuItemIndex();
                if (checkedIx < 0)
                    fToolStripMenuItemZoom100.Checked = true;
                else if (checkedIx > 1)
                {
                    UnckeckAllZoomMenuItems();
                    (fContextMenuStripZoom.Items[checkedIx - 1] as ToolStripMenuItem).Checked = true;
                }
            }
            AdjustZoomBySelectedMenuItem();
            AdjustZoomInOutButtons();
        }

        private int GetCheckedZoomMenuItemIndex()
        {
            // Returns the index of the first checked item, or -1 if none is checked. Every item in
            // the zoom menu must be a ToolStripMenuItem, or the cast yields null and reading
            // Checked throws.
            for (int ix = 0; ix < fContextMenuStripZoom.Items.Count; ix++)
            {
                if ((fContextMenuStripZoom.Items[ix] as ToolStripMenuItem).Checked)
                    return ix;
            }
            return -1;
        }

        private void UnckeckAllZoomMenuItems()
        {
            foreach (var mi in fContextMenuStripZoom.Items)
                (mi as ToolStripMenuItem).Checked = false;            
        }

        private void AdjustZoomBySelectedMenuItem()
        {
            // Items are tested in menu order and the first checked one wins; with none checked,
            // the control keeps its current zoom.
            if (fToolStripMenuItemZoomAuto.Checked) { fPrintPreviewControl.AutoZoom = true; return; }
            if (fToolStripMenuItemZoom500.Checked) { fPrintPreviewControl.Zoom = 5.0; return; }
            if (fToolStripMenuItemZoom200.Checked) { fPrintPreviewControl.Zoom = 2.0; return; }
            if (fToolStripMenuItemZoom150.Checked) { fPrintPreviewControl.Zoom = 1.5; return; }
            if (fToolStripMenuItemZoom100.Checked) { fPrintPreviewControl.Zoom = 1.0; return; }
            if (fToolStripMenuItemZoom75.Checked) { fPrintPreviewControl.Zoom = 0.75; return; }
            if (fToolStripMenuItemZoom50.Checked) { fPrintPreviewControl.Zoom = 0.5; return; }
            if (fToolStripMenuItemZoom25.Checked) { fPrintPreviewControl.Zoom = 0.25; return; }
        }

        private void AdjustZoomInOutButtons()
        {
            int checkedIx = GetCheckedZoomMenuItemIndex();
            // Zoom in is disabled at index 1 (500%) and zoom out at the last index (25%). Auto at
            // index 0 leaves both enabled, matching ZoomIn and ZoomOut, which both leave Auto for
            // 100%.
            fToolStripButtonZoomIn.Enabled = checkedIx != 1;
            fToolStripButtonZoomOut.Enabled = checkedIx != fContextMenuStripZoom.Items.Count - 1;
        }

        //---------------- Setting preview page viewing mode -----------------------
        private void ViewPages(int pageCount)
        {
            // For the supported counts 1, 2, 3, 4 and 6, exactly one layout button ends up
            // checked. Any other count unchecks all of them and, through the default case, leaves
            // the grid unchanged.
            fToolStripButtonViewPages1.Checked = pageCount == 1;
            fToolStripButtonViewPages2.Checked = pageCount == 2;
            fToolStripButtonViewPages3.Checked = pageCount == 3;
            fToolStripButtonViewPages4.Checked = pageCount == 4;
            fToolStripButtonViewPages6.Checked = pageCount == 6;

            // Counts map to rows × columns: 1 is 1×1, 2 is 1×2, 3 is 1×3, 4 is 2×2 and 6 is 2×3.
            switch (pageCount)
            {
                case 1:
                    fPrintPreviewControl.Rows = fPrintPreviewControl.Columns = 1;
                    return;
                case 2:
                    fPrintPreviewControl.Rows = 1;
                    fPrintPreviewControl.Columns = 2;
                    return;
                case 3:
                    fPrintPreviewControl.Rows = 1;
                    fPrintPreviewControl.Columns = 3;
                    return;
                case 4:
                    fPrintPreviewControl.Rows = fPrintPreviewControl.Columns = 2;
                    return;
                case 6:
                    fPrintPreviewControl.Rows = 2;
                    fPrintPreviewControl.Columns = 3;
                    return;
                default:
                    return;
            }
        }

        #region Event Handlers on ToolStrip buttons

        private void fToolStripButtonPrint_Click(object sender, EventArgs e)
        {
            // The range is forced to all pages for this direct print and restored in finally, even
            // if Print throws. This keeps a range chosen in the print dialog, or set by
            // SetupPrintRanges, for later prints.
            PrintRange pr = fDocument.PrinterSettings.PrintRange;
            fDocument.PrinterSettings.PrintRange = PrintRange.AllPages;
            try
            {
                fDocument.Print();
            }
            finally
            {
                fDocument.PrinterSettings.PrintRange = pr;
            }
        }

        private void fToolStripButtonPrintDialog_Click(object sender, EventArgs e)
        {
            // The dialog is shown from the timer tick, after this click handler returns; see
            // fTimerShowPrintDialog_Tick.
            fTimerShowPrintDialog.Start();
        }


        void fTimerShowPrintDialog_Tick(object sender, EventArgs e)
        {
            // Stopped first, so further ticks cannot open another dialog while the modal dialog
            // below is running its own message loop.
            fTimerShowPrintDialog.Stop();

            // The dialog edits fDocument's printer settings directly, and AllowSomePages turns on
            // the page range option.
            PrintDialog pd = new PrintDialog();
            pd.Document = fDocument;
            pd.UseEXDialog = true;
            pd.AllowSomePages = true;

            if (pd.ShowDialog() == DialogResult.OK)
                fDocument.Print();
        }

        private void fToolStripButtonPageSetup_Click(object sender, EventArgs e)
        {
            DialogResult dr;
            // Page setup reopens while the user answers No to the printable-area warning. Yes
            // keeps the margins and leaves the loop, and Cancel returns without rebuilding the
            // preview.
            while (true)
            {
                dr = iGPrintManager.PageSetup(fDocument);
                if (dr == DialogResult.OK && !iGPrintManager.GetIsDocInPrintableArea(fDocument))
                {
                    DialogResult dr2 = MessageBox.Show(
                        /*owner:*/ this,
                        fUIStrings.Warnings.PageMarginsOutOfPrintableArea,
                        fUIStrings.Warnings.Caption,
                        MessageBoxButtons.YesNoCancel,
                        MessageBoxIcon.Warning);

                    if (dr2 == DialogResult.Cancel)
                        return;

                    if (dr2 == DialogResult.No)
                        continue;

                    // dr2 == DialogResult.Yes;
                }
                break;
            }

            // Clearing Document and invalidating makes the next Paint see a null Document, which
            // restarts the build through the timer and recounts pages. SetupPrintRanges gets the
            // fCalcPageCount result before that happens.
            if (dr == DialogResult.OK)
            {
                // Delete all pages before preview is recreated:
                fPrintPreviewControl.Document = null;

                int usedGridCellsPageCount = fCalcPageCount();

                iGPrintManager.SetupPrintRanges(fDocument, usedGridCellsPageCount);

                fPrintPreviewControl.Invalidate();
            }
        }

        private void fToolStripButtonZoomOut_Click(object sender, EventArgs e)
        {
            ZoomOut();
        }

        private void fToolStripButtonZoomIn_Click(object sender, EventArgs e)
        {
            ZoomIn();
        }

        private void fToolStripButtonViewPages1_Click(object sender, EventArgs e)
        {
            ViewPages(1);
        }

        private void fToolStripButtonViewPages2_Click(object sender, EventArgs e)
        {
            ViewPages(2);
        }

        private void fToolStripButtonViewPages3_Click(object sender, EventArgs e)
        {
            ViewPages(3);
        }

        private void fToolStripButtonViewPages4_Click(object sender, EventArgs e)
        {
            ViewPages(4);
        }

        private void fToolStripButtonViewPages6_Click(object sender, EventArgs e)
        {
            ViewPages(6);
        }

        private void fToolStripButtonPageFirst_Click(object sender, EventArgs e)
        {
            NavigateToPage(1);
        }

        private void fToolStripButtonPagePrevious_Click(object sender, EventArgs e)
        {
            // CurrentPageNo() - 1 here, and + 1 for Next, are not clamped;
            // AdjustPageNavigationButtons disables these buttons on the first and last page.
            NavigateToPage(CurrentPageNo() - 1);
        }

        private void fToolStripButtonPageNext_Click(object sender, EventArgs e)
        {
            NavigateToPage(CurrentPageNo() + 1);
        }

        private void fToolStripButtonPageLast_Click(object sender, EventArgs e)
        {
            // Uses the total counted during the last preview build.
            NavigateToPage(fPrintedPageCount);
        }
        #endregion Event Handlers on ToolStrip buttons


        /// <summary>
        /// Document, which should be printed after this form is opened.
        /// </summary>
        private PrintDocument fDocument;

        /// <summary>
        /// Called only after an accepted page setup, to get the page count passed to
        /// iGPrintManager.SetupPrintRanges.
        /// </summary>
        private CalcPageCountDelegate fCalcPageCount;

        /// <summary>
        /// page counter
        /// </summary>
        private int fPrintedPageCount;

        /// <summary>
        /// With this Timer the print dialog will be shown.
        /// It is started by the print dialog button.
        /// </summary>
        private System.Windows.Forms.Timer fTimerShowPrintDialog = new Timer();

        /// <summary>
        /// Supplies the captions, tooltips and warning texts; read in the constructor, at EndPrint
        /// and in the page-setup warning.
        /// </summary>
        private iGUIStrings fUIStrings;


        #region Designer-generated code

        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(iGPrintPreviewDialog));
            this.fPrintPreviewControl = new System.Windows.Forms.PrintPreviewControl();
            this.fImageList = new System.Windows.Forms.ImageList(this.components);
            this.fToolStrip = new System.Windows.Forms.ToolStrip();
            this.fToolStripButtonPrint = new System.Windows.Forms.ToolStripButton();
            this.fToolStripButtonPrintDialog = new System.Windows.Forms.ToolStripButton();
            this.fToolStripButtonPageSetup = new System.Windows.Forms.ToolStripButton();
            this.fToolStripSeparatorZoom = new System.Windows.Forms.ToolStripSeparator();
            this.fToolStripButtonZoomIn = new System.Windows.Forms.ToolStripButton();
            this.fToolStripButtonZoomOut = new System.Windows.Forms.ToolStripButton();
            this.fToolStripDropDownButtonZoom = new System.Windows.Forms.ToolStripDropDownButton();
            this.fContextMenuStripZoom = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.fToolStripMenuItemZoomAuto = new System.Windows.Forms.ToolStripMenuItem();
            this.fToolStripMenuItemZoom500 = new System.Windows.Forms.ToolStripMenuItem();
            this.fToolStripMenuItemZoom200 = new System.Windows.Forms.ToolStripMenuItem();
            this.fToolStripMenuItemZoom150 = new System.Windows.Forms.ToolStripMenuItem();
            this.fToolStripMenuItemZoom100 = new System.Windows.Forms.ToolStripMenuItem();
            this.fToolStripMenuItemZoom75 = new System.Windows.Forms.ToolStripMenuItem();
            this.fToolStripMenuItemZoom50 = new System.Windows.Forms.ToolStripMenuItem();
            this.fToolStripMenuItemZoom25 = new System.Windows.Forms.ToolStripMenuItem();
            this.fToolStripSeparatorViewPages = new System.Windows.Forms.ToolStripSeparator();
            this.fToolStripButtonViewPages1 = new System.Windows.Forms.ToolStripButton();
            this.fToolStripButtonViewPages2 = new System.Windows.Forms.ToolStripButton();
            this.fToolStripButtonViewPages3 = new System.Windows.Forms.ToolStripButton();
            this.fToolStripButtonViewPages4 = new System.Windows.Forms.ToolStripButton();
            this.fToolStripButtonViewPages6 = new System.Windows.Forms.ToolStripButton();
            this.fToolStripSeparatorNavigation = new System.Windows.Forms.ToolStripSeparator();
            this.fToolStripButtonPageFirst = new System.Windows.Forms.ToolStripButton();
            this.fToolStripButtonPagePrevious = new System.Windows.Forms.ToolStripButton();
            this.fToolStripLabelPage = new System.Windows.Forms.ToolStripLabel();
            this.fToolStripTextBoxCurrentPage = new System.Windows.Forms.ToolStripTextBox();
            this.fToolStripLabelOfPages = new System.Windows.Forms.ToolStripLabel();
            this.fToolStripButtonPageNext = new System.Windows.Forms.ToolStripButton();
            this.fToolStripButtonPageLast = new System.Windows.Forms.ToolStripButton();
            this.fToolStrip.SuspendLayout();
            this.fContextMenuStripZoom.SuspendLayout();
            this.SuspendLayout();
            // 
            // fPrintPreviewControl
            // 
            this.fPrintPreviewControl.AutoZoom = false;
            this.fPrintPreviewControl.Dock = System.Windows.Forms.DockStyle.Fill;
            this.fPrintPreviewControl.Location = new System.Drawing.Point(0, 25);
            this.fPrintPreviewControl.Name = "fPrintPreviewControl";
            this.fPrintPreviewControl.Size = new System.Drawing.Size(592, 428);
            this.fPrintPreviewControl.TabIndex = 0;
            this.fPrintPreviewControl.Paint += new System.Windows.Forms.PaintEventHandler(this.fPrintPreviewControl_Paint);
            // 
            // fImageList
            // 
            this.fImageList.ImageStream = ((System.Windows.Forms.ImageListStreamer)(resources.GetObject("fImageList.ImageStream")));
            this.fImageList.TransparentColor = System.Drawing.Color.Transparent;
            this.fImageList.Images.SetKeyName(0, "Print");
            this.fImageList.Images.SetKeyName(1, "PrintDialog");
            this.fImageList.Images.SetKeyName(2, "PageSetup");
            this.fImageList.Images.SetKeyName(3, "ZoomOut");
            this.fImageList.Images.SetKeyName(4, "ZoomIn");
            this.fImageList.Images.SetKeyName(5, "Zoom");
            this.fImageList.Images.SetKeyName(6, "ViewPages1");
            this.fImageList.Images.SetKeyName(7, "ViewPages2");
            this.fImageList.Images.SetKeyName(8, "ViewPages3");
            this.fImageList.Images.SetKeyName(9, "ViewPages4");
            this.fImageList.Images.SetKeyName(10, "ViewPages6");
            // 
            // fToolStrip
            // 
            this.fToolStrip.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.fToolStripButtonPrint,
            this.fToolStripButtonPrintDialog,
            this.fToolStripButtonPageSetup,
            this.fToolStripSeparatorZoom,
            this.fToolStripButtonZoomIn,
            this.fToolStripButtonZoomOut,
            this.fToolStripDropDownButtonZoom,
            this.fToolStripSeparatorViewPages,
            this.fToolStripButtonViewPages1,
            this.fToolStripButtonViewPages2,
            this.fToolStripButtonViewPages3,
            this.fToolStripButtonViewPages4,
            this.fToolStripButtonViewPages6,
            this.fToolStripSeparatorNavigation,
            this.fToolStripButtonPageFirst,
            this.fToolStripButtonPagePrevious,
            this.fToolStripLabelPage,
            this.fToolStripTextBoxCurrentPage,
            this.fToolStripLabelOfPages,
            this.fToolStripButtonPageNext,
            this.fToolStripButtonPageLast});
            this.fToolStrip.Location = new System.Drawing.Point(0, 0);
            this.fToolStrip.Name = "fToolStrip";
            this.fToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional;
            this.fToolStrip.Size = new System.Drawing.Size(592, 25);
            this.fToolStrip.TabIndex = 1;
            this.fToolStrip.Text = "toolStrip1";
            // 
            // fToolStripButtonPrint
            // 
            this.fToolStripButtonPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.fToolStripButtonPrint.Image = ((System.Drawing.Image)(resources.GetObject("fToolStripButtonPrint.Image")));
            this.fToolStripButtonPrint.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.fToolStripButtonPrint.Name = "fToolStripButtonPrint";
            this.fToolStripButtonPrint.Size = new System.Drawing.Size(23, 22);
            this.fToolStripButtonPrint.Text = "toolStripButton1";
            this.fToolStripButtonPrint.ToolTipText = "Print";
            this.fToolStripButtonPrint.Click += new System.EventHandler(this.fToolStripButtonPrint_Click);
            // 
            // fToolStripButtonPrintDialog
            // 
            this.fToolStripButtonPrintDialog.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.fToolStripButtonPrintDialog.Image = ((System.Drawing.Image)(resources.GetObject("fToolStripButtonPrintDialog.Image")));
            this.fToolStripButtonPrintDialog.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.fToolStripButtonPrintDialog.Name = "fToolStripButtonPrintDialog";
            this.fToolStripButtonPrintDialog.Size = new System.Drawing.Size(23, 22);
            this.fToolStripButtonPrintDialog.Text = "fToolStripButtonPrintDialog";
            this.fToolStripButtonPrintDialog.ToolTipText = "Print...";
            this.fToolStripButtonPrintDialog.Click += new System.EventHandler(this.fToolStripButtonPrintDialog_Click);
            // 
            // fToolStripButtonPageSetup
            // 
            this.fToolStripButtonPageSetup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.fToolStripButtonPageSetup.Image = ((System.Drawing.Image)(resources.GetObject("fToolStripButtonPageSetup.Image")));
            this.fToolStripButtonPageSetup.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.fToolStripButtonPageSetup.Name = "fToolStripButtonPageSetup";
            this.fToolStripButtonPageSetup.Size = new System.Drawing.Size(23, 22);
            this.fToolStripButtonPageSetup.Text = "fToolStripButtonPageSetup";
            this.fToolStripButtonPageSetup.ToolTipText = "Page setup...";
            this.fToolStripButtonPageSetup.Click += new System.EventHandler(this.fToolStripButtonPageSetup_Click);
            // 
            // fToolStripSeparatorZoom
            // 
            this.fToolStripSeparatorZoom.Name = "fToolStripSeparatorZoom";
            this.fToolStripSeparatorZoom.Size = new System.Drawing.Size(6, 25);
            // 
            // fToolStripButtonZoomIn
            // 
            this.fToolStripButtonZoomIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.fToolStripButtonZoomIn.Image = ((System.Drawing.Image)(resources.GetObject("fToolStripButtonZoomIn.Image")));
            this.fToolStripButtonZoomIn.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.fToolStripButtonZoomIn.Name = "fToolStripButtonZoomIn";
            this.fToolStripButtonZoomIn.Size = new System.Drawing.Size(23, 22);
            this.fToolStripButtonZoomIn.Text = "Zoom in";
            this.fToolStripButtonZoomIn.Click += new System.EventHandler(this.fToolStripButtonZoomIn_Click);
            // 
            // fToolStripButtonZoomOut
            // 
            this.fToolStripButtonZoomOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.fToolStripButtonZoomOut.Image = ((System.Drawing.Image)(resources.GetObject("fToolStripButtonZoomOut.Image")));
            this.fToolStripButtonZoomOut.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.fToolStripButtonZoomOut.Name = "fToolStripButtonZoomOut";
            this.fToolStripButtonZoomOut.Size = new System.Drawing.Size(23, 22);
            this.fToolStripButtonZoomOut.Text = "Zoom out";
            this.fToolStripButtonZoomOut.Click += new System.EventHandler(this.fToolStripButtonZoomOut_Click);
            // 
            // fToolStripDropDownButtonZoom
            // 
            this.fToolStripDropDownButtonZoom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.fToolStripDropDownButtonZoom.DropDown = this.fContextMenuStripZoom;
            this.fToolStripDropDownButtonZoom.Image = ((System.Drawing.Image)(resources.GetObject("fToolStripDropDownButtonZoom.Image")));
            this.fToolStripDropDownButtonZoom.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.fToolStripDropDownButtonZoom.Name = "fToolStripDropDownButtonZoom";
            this.fToolStripDropDownButtonZoom.Size = new System.Drawing.Size(29, 22);
            this.fToolStripDropDownButtonZoom.Text = "fToolStripDropDownButtonZoom";
            this.fToolStripDropDownButtonZoom.ToolTipText = "Zoom";
            // 
            // fContextMenuStripZoom
            // 
            this.fContextMenuStripZoom.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.fToolStripMenuItemZoomAuto,
            this.fToolStripMenuItemZoom500,
            this.fToolStripMenuItemZoom200,
            this.fToolStripMenuItemZoom150,
            this.fToolStripMenuItemZoom100,
            this.fToolStripMenuItemZoom75,
            this.fToolStripMenuItemZoom50,
            this.fToolStripMenuItemZoom25});
            this.fContextMenuStripZoom.Name = "fContextMenuStripZoom";
            this.fContextMenuStripZoom.OwnerItem = this.fToolStripDropDownButtonZoom;
            this.fContextMenuStripZoom.Size = new System.Drawing.Size(103, 180);
            // 
            // fToolStripMenuItemZoomAuto
            // 
            this.fToolStripMenuItemZoomAuto.Name = "fToolStripMenuItemZoomAuto";
            this.fToolStripMenuItemZoomAuto.Size = new System.Drawing.Size(102, 22);
            this.fToolStripMenuItemZoomAuto.Text = "Auto";
            this.fToolStripMenuItemZoomAuto.Click += new System.EventHandler(this.fToolStripMenuItemZoom_Click);
            // 
            // fToolStripMenuItemZoom500
            // 
            this.fToolStripMenuItemZoom500.Name = "fToolStripMenuItemZoom500";
            this.fToolStripMenuItemZoom500.Size = new System.Drawing.Size(102, 22);
            this.fToolStripMenuItemZoom500.Text = "500%";
            this.fToolStripMenuItemZoom500.Click += new System.EventHandler(this.fToolStripMenuItemZoom_Click);
            // 
            // fToolStripMenuItemZoom200
            // 
            this.fToolStripMenuItemZoom200.Name = "fToolStripMenuItemZoom200";
            this.fToolStripMenuItemZoom200.Size = new System.Drawing.Size(102, 22);
            this.fToolStripMenuItemZoom200.Text = "200%";
            this.fToolStripMenuItemZoom200.Click += new System.EventHandler(this.fToolStripMenuItemZoom_Click);
            // 
            // fToolStripMenuItemZoom150
            // 
            this.fToolStripMenuItemZoom150.Name = "fToolStripMenuItemZoom150";
            this.fToolStripMenuItemZoom150.Size = new System.Drawing.Size(102, 22);
            this.fToolStripMenuItemZoom150.Text = "150%";
            this.fToolStripMenuItemZoom150.Click += new System.EventHandler(this.fToolStripMenuItemZoom_Click);
            // 
            // fToolStripMenuItemZoom100
            // 
            this.fToolStripMenuItemZoom100.Name = "fToolStripMenuItemZoom100";
            this.fToolStripMenuItemZoom100.Size = new System.Drawing.Size(102, 22);
            this.fToolStripMenuItemZoom100.Text = "100%";
            this.fToolStripMenuItemZoom100.Click += new System.EventHandler(this.fToolStripMenuItemZoom_Click);
            // 
            // fToolStripMenuItemZoom75
            // 
            this.fToolStripMenuItemZoom75.Name = "fToolStripMenuItemZoom75";
            this.fToolStripMenuItemZoom75.Size = new System.Drawing.Size(102, 22);
            this.fToolStripMenuItemZoom75.Text = "75%";
            this.fToolStripMenuItemZoom75.Click += new System.EventHandler(this.fToolStripMenuItemZoom_Click);
            // 
            // fToolStripMenuItemZoom50
            // 
            this.fToolStripMenuItemZoom50.Name = "fToolStripMenuItemZoom50";
            this.fToolStripMenuItemZoom50.Size = new System.Drawing.Size(102, 22);
            this.fToolStripMenuItemZoom50.Text = "50%";
            this.fToolStripMenuItemZoom50.Click += new System.EventHandler(this.fToolStripMenuItemZoom_Click);
            // 
            // fToolStripMenuItemZoom25
            // 
            this.fToolStripMenuItemZoom25.Name = "fToolStripMenuItemZoom25";
            this.fToolStripMenuItemZoom25.Size = new System.Drawing.Size(102, 22);
            this.fToolStripMenuItemZoom25.Text = "25%";
            this.fToolStripMenuItemZoom25.Click += new System.EventHandler(this.fToolStripMenuItemZoom_Click);
            // 
            // fToolStripSeparatorViewPages
            // 
            this.fToolStripSeparatorViewPages.Name = "fToolStripSeparatorViewPages";
            this.fToolStripSeparatorViewPages.Size = new System.Drawing.Size(6, 25);
            // 
            // fToolStripButtonViewPages1
            // 
            this.fToolStripButtonViewPages1.Checked = true;
            this.fToolStripButtonViewPages1.CheckState = System.Windows.Forms.CheckState.Checked;
            this.fToolStripButtonViewPages1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.fToolStripButtonViewPages1.Image = ((System.Drawing.Image)(resources.GetObject("fToolStripButtonViewPages1.Image")));
            this.fToolStripButtonViewPages1.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.fToolStripButtonViewPages1.Name = "fToolStripButtonViewPages1";
            this.fToolStripButtonViewPages1.Size = new System.Drawing.Size(23, 22);
            this.fToolStripButtonViewPages1.Text = "fToolStripButtonViewPages1";
            this.fToolStripButtonViewPages1.ToolTipText = "One page";
            this.fToolStripButtonViewPages1.Click += new System.EventHandler(this.fToolStripButtonViewPages1_Click);
            // 
            // fToolStripButtonViewPages2
            // 
            this.fToolStripButtonViewPages2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.fToolStripButtonViewPages2.Image = ((System.Drawing.Image)(resources.GetObject("fToolStripButtonViewPages2.Image")));
            this.fToolStripButtonViewPages2.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.fToolStripButtonViewPages2.Name = "fToolStripButtonViewPages2";
            this.fToolStripButtonViewPages2.Size = new System.Drawing.Size(23, 22);
            this.fToolStripButtonViewPages2.Text = "fToolStripButtonViewPages2";
            this.fToolStripButtonViewPages2.ToolTipText = "Two pages";
            this.fToolStripButtonViewPages2.Click += new System.EventHandler(this.fToolStripButtonViewPages2_Click);
            // 
            // fToolStripButtonViewPages3
            // 
            this.fToolStripButtonViewPages3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.fToolStripButtonViewPages3.Image = ((System.Drawing.Image)(resources.GetObject("fToolStripButtonViewPages3.Image")));
            this.fToolStripButtonViewPages3.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.fToolStripButtonViewPages3.Name = "fToolStripButtonViewPages3";
            this.fToolStripButtonViewPages3.Size = new System.Drawing.Size(23, 22);
            this.fToolStripButtonViewPages3.Text = "fToolStripButtonViewPages3";
            this.fToolStripButtonViewPages3.ToolTipText = "Three pages";
            this.fToolStripButtonViewPages3.Click += new System.EventHandler(this.fToolStripButtonViewPages3_Click);
            // 
            // fToolStripButtonViewPages4
            // 
            this.fToolStripButtonViewPages4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.fToolStripButtonViewPages4.Image = ((System.Drawing.Image)(resources.GetObject("fToolStripButtonViewPages4.Image")));
            this.fToolStripButtonViewPages4.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.fToolStripButtonViewPages4.Name = "fToolStripButtonViewPages4";
            this.fToolStripButtonViewPages4.Size = new System.Drawing.Size(23, 22);
            this.fToolStripButtonViewPages4.Text = "fToolStripButtonViewPages4";
            this.fToolStripButtonViewPages4.ToolTipText = "Four pages";
            this.fToolStripButtonViewPages4.Click += new System.EventHandler(this.fToolStripButtonViewPages4_Click);
            // 
            // fToolStripButtonViewPages6
            // 
            this.fToolStripButtonViewPages6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.fToolStripButtonViewPages6.Image = ((System.Drawing.Image)(resources.GetObject("fToolStripButtonViewPages6.Image")));
            this.fToolStripButtonViewPages6.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.fToolStripButtonViewPages6.Name = "fToolStripButtonViewPages6";
            this.fToolStripButtonViewPages6.Size = new System.Drawing.Size(23, 22);
            this.fToolStripButtonViewPages6.Text = "fToolStripButtonViewPages6";
            this.fToolStripButtonViewPages6.ToolTipText = "Six pages";
            this.fToolStripButtonViewPages6.Click += new System.EventHandler(this.fToolStripButtonViewPages6_Click);
            // 
            // fToolStripSeparatorNavigation
            // 
            this.fToolStripSeparatorNavigation.Name = "fToolStripSeparatorNavigation";
            this.fToolStripSeparatorNavigation.Size = new System.Drawing.Size(6, 25);
            // 
            // fToolStripButtonPageFirst
            // 
            this.fToolStripButtonPageFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.fToolStripButtonPageFirst.Image = ((System.Drawing.Image)(resources.GetObject("fToolStripButtonPageFirst.Image")));
            this.fToolStripButtonPageFirst.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.fToolStripButtonPageFirst.Name = "fToolStripButtonPageFirst";
            this.fToolStripButtonPageFirst.Size = new System.Drawing.Size(23, 22);
            this.fToolStripButtonPageFirst.Text = "toolStripButton1";
            this.fToolStripButtonPageFirst.ToolTipText = "First page";
            this.fToolStripButtonPageFirst.Click += new System.EventHandler(this.fToolStripButtonPageFirst_Click);
            // 
            // fToolStripButtonPagePrevious
            // 
            this.fToolStripButtonPagePrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.fToolStripButtonPagePrevious.Image = ((System.Drawing.Image)(resources.GetObject("fToolStripButtonPagePrevious.Image")));
            this.fToolStripButtonPagePrevious.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.fToolStripButtonPagePrevious.Name = "fToolStripButtonPagePrevious";
            this.fToolStripButtonPagePrevious.Size = new System.Drawing.Size(23, 22);
            this.fToolStripButtonPagePrevious.Text = "toolStripButton1";
            this.fToolStripButtonPagePrevious.ToolTipText = "Previous page";
            this.fToolStripButtonPagePrevious.Click += new System.EventHandler(this.fToolStripButtonPagePrevious_Click);
            // 
            // fToolStripLabelPage
            // 
            this.fToolStripLabelPage.Name = "fToolStripLabelPage";
            this.fToolStripLabelPage.Size = new System.Drawing.Size(33, 22);
            this.fToolStripLabelPage.Text = "Page";
            // 
            // fToolStripTextBoxCurrentPage
            // 
            this.fToolStripTextBoxCurrentPage.Name = "fToolStripTextBoxCurrentPage";
            this.fToolStripTextBoxCurrentPage.Size = new System.Drawing.Size(40, 25);
            this.fToolStripTextBoxCurrentPage.Text = "1";
            this.fToolStripTextBoxCurrentPage.ToolTipText = "Current page";
            this.fToolStripTextBoxCurrentPage.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.fToolStripTextBoxCurrentPage_KeyPress);
            // 
            // fToolStripLabelOfPages
            // 
            this.fToolStripLabelOfPages.Name = "fToolStripLabelOfPages";
            this.fToolStripLabelOfPages.Size = new System.Drawing.Size(18, 22);
            this.fToolStripLabelOfPages.Text = "of";
            // 
            // fToolStripButtonPageNext
            // 
            this.fToolStripButtonPageNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.fToolStripButtonPageNext.Image = ((System.Drawing.Image)(resources.GetObject("fToolStripButtonPageNext.Image")));
            this.fToolStripButtonPageNext.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.fToolStripButtonPageNext.Name = "fToolStripButtonPageNext";
            this.fToolStripButtonPageNext.Size = new System.Drawing.Size(23, 22);
            this.fToolStripButtonPageNext.Text = "toolStripButton1";
            this.fToolStripButtonPageNext.ToolTipText = "Next page";
            this.fToolStripButtonPageNext.Click += new System.EventHandler(this.fToolStripButtonPageNext_Click);
            // 
            // fToolStripButtonPageLast
            // 
            this.fToolStripButtonPageLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.fToolStripButtonPageLast.Image = ((System.Drawing.Image)(resources.GetObject("fToolStripButtonPageLast.Image")));
            this.fToolStripButtonPageLast.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.fToolStripButtonPageLast.Name = "fToolStripButtonPageLast";
            this.fToolStripButtonPageLast.Size = new System.Drawing.Size(23, 22);
            this.fToolStripButtonPageLast.Text = "toolStripButton1";
            this.fToolStripButtonPageLast.ToolTipText = "Last page";
            this.fToolStripButtonPageLast.Click += new System.EventHandler(this.fToolStripButtonPageLast_Click);
            // 
            // iGPrintPreviewDialog
            // 
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.ClientSize = new System.Drawing.Size(592, 453);
            this.Controls.Add(this.fPrintPreviewControl);
            this.Controls.Add(this.fToolStrip);
            this.Name = "iGPrintPreviewDialog";
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Print Preview";
            this.fToolStrip.ResumeLayout(false);
            this.fToolStrip.PerformLayout();
            this.fContextMenuStripZoom.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion

        /// <summary>
        /// The preview control's Document also acts as a flag: null means the preview must be built
        /// on the next paint.
        /// </summary>
        private System.Windows.Forms.PrintPreviewControl fPrintPreviewControl;
        private System.Windows.Forms.ImageList fImageList;
        private System.Windows.Forms.ToolStrip fToolStrip;
        private System.Windows.Forms.ToolStripButton fToolStripButtonPrint;
        private System.Windows.Forms.ToolStripButton fToolStripButtonPrintDialog;
        private System.Windows.Forms.ToolStripButton fToolStripButtonPageSetup;
        private System.Windows.Forms.ToolStripSeparator fToolStripSeparatorZoom;
        private System.Windows.Forms.ToolStripButton fToolStripButtonZoomOut;
        private System.Windows.Forms.ToolStripButton fToolStripButtonZoomIn;
        private System.Windows.Forms.ToolStripDropDownButton fToolStripDropDownButtonZoom;
        private System.Windows.Forms.ToolStripSeparator fToolStripSeparatorViewPages;
        private System.Windows.Forms.ToolStripButton fToolStripButtonViewPages1;
        private System.Windows.Forms.ToolStripButton fToolStripButtonViewPages2;
        private System.Windows.Forms.ToolStripButton fToolStripButtonViewPages3;
        private System.Windows.Forms.ToolStripButton fToolStripButtonViewPages4;
        private System.Windows.Forms.ToolStripButton fToolStripButtonViewPages6;
        /// <summary>
        /// ZoomIn, ZoomOut and AdjustZoomInOutButtons use item indexes, so they depend on this
        /// menu's order: Auto first, then 500% down to 25%.
        /// </summary>
        private System.Windows.Forms.ContextMenuStrip fContextMenuStripZoom;
        private System.Windows.Forms.ToolStripMenuItem fToolStripMenuItemZoomAuto;
        private System.Windows.Forms.ToolStripMenuItem fToolStripMenuItemZoom500;
        private System.Windows.Forms.ToolStripMenuItem fToolStripMenuItemZoom200;
        private System.Windows.Forms.ToolStripMenuItem fToolStripMenuItemZoom100;
        private System.Windows.Forms.ToolStripMenuItem fToolStripMenuItemZoom150;
        private System.Windows.Forms.ToolStripMenuItem fToolStripMenuItemZoom75;
        private System.Windows.Forms.ToolStripMenuItem fToolStripMenuItemZoom50;
        private System.Windows.Forms.ToolStripMenuItem fToolStripMenuItemZoom25;
        private System.Windows.Forms.ToolStripSeparator fToolStripSeparatorNavigation;
        private System.Windows.Forms.ToolStripLabel fToolStripLabelPage;
        private System.Windows.Forms.ToolStripTextBox fToolStripTextBoxCurrentPage;
        private System.Windows.Forms.ToolStripLabel fToolStripLabelOfPages;
        private System.Windows.Forms.ToolStripButton fToolStripButtonPageFirst;
        private System.Windows.Forms.ToolStripButton fToolStripButtonPagePrevious;
        private System.Windows.Forms.ToolStripButton fToolStripButtonPageNext;
        private System.Windows.Forms.ToolStripButton fToolStripButtonPageLast;
        #endregion

    }
}
