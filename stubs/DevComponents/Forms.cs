// Stand-in for DevComponents DotNetBar (commercial, not served): the form bases, on WinForms Form.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    public class OfficeForm : Form
    {
        public bool EnableGlass { get; set; }

        /// <summary>
        /// On Windows hiding a modal form ends its ShowDialog (with Cancel); Mono ends the loop but leaves the
        /// owner disabled. So a modal form that hides itself closes its dialog with Cancel, which Mono ends cleanly.
        /// </summary>
        protected override void SetVisibleCore(bool value)
        {
            if (!value && Modal && Visible && DialogResult == DialogResult.None) { DialogResult = DialogResult.Cancel; return; }
            base.SetVisibleCore(value);
        }
    }

    /// <summary>The main window of a ribbon program; the designer makes it an MDI container and adds its RibbonControl.</summary>
    public class RibbonForm : OfficeForm { }

    /// <summary>A small alert window; with AutoClose it closes itself after AutoCloseTimeOut seconds.</summary>
    public class Balloon : Form
    {
        private readonly Timer _closeTimer = new Timer();

        public Balloon()
        {
            FormBorderStyle = FormBorderStyle.FixedToolWindow;
            ShowInTaskbar = false;
            StartPosition = FormStartPosition.Manual;
            _closeTimer.Tick += (s, e) => { _closeTimer.Stop(); Close(); };
        }

        public eAlertAnimation AlertAnimation { get; set; }
        public int AlertAnimationDuration { get; set; }
        public bool AutoClose { get; set; } = true;
        public int AutoCloseTimeOut { get; set; } = 5;
        public Color BorderColor { get; set; }
        public Font CaptionFont { get; set; }
        public bool ShowCloseButton { get; set; } = true;
        public eBallonStyle Style { get; set; }
        public int TipOffset { get; set; }

        /// <summary>Shows the balloon without an owner; focus tells whether it takes the focus.</summary>
        public void Show(bool focus)
        {
            TopMost = true;
            Show();
            if (focus) Activate();
        }

        protected override void OnShown(EventArgs e)
        {
            base.OnShown(e);
            if (AutoClose && AutoCloseTimeOut > 0)
            {
                _closeTimer.Interval = AutoCloseTimeOut * 1000;
                _closeTimer.Start();
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) _closeTimer.Dispose();
            base.Dispose(disposing);
        }
    }
}

namespace DevComponents.DotNetBar.Metro
{
    public class MetroForm : Form { }
}
