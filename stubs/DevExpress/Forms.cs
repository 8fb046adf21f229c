// Stand-in for DevExpress (commercial, not served): XtraSplashScreen, XtraWaitForm, XtraMessageBox,
// flyout dialogs. Written from the callers in this repository: the splash manager shows and closes
// the project's own WaitForm/SplashScreen classes; message boxes and flyouts are real modal forms.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;

namespace DevExpress.XtraWaitForm
{
    /// <summary>A form shown while work runs; the manager hands it caption and description.</summary>
    public class WaitForm : XtraForm
    {
        public WaitForm() { FormBorderStyle = FormBorderStyle.None; ShowInTaskbar = false; StartPosition = FormStartPosition.CenterScreen; }
        public string Caption { get; private set; }
        public string Description { get; private set; }
        public virtual void SetCaption(string caption) => Caption = caption;
        public virtual void SetDescription(string description) => Description = description;
        public virtual void ProcessCommand(Enum cmd, object arg) { }
    }

    /// <summary>A caption and a description painted one above the other.</summary>
    public class ProgressPanel : Control, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        string _caption = "Please Wait", _description = "Loading ...";
        public ProgressPanel() { SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true); }
        public string Caption { get => _caption; set { _caption = value; Invalidate(); } }
        public string Description { get => _description; set { _description = value; Invalidate(); } }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDescription { get; } = new AppearanceObject();
        public bool AutoHeight { get; set; }
        public bool AllowHtmlTextInToolTip { get; set; }
        public ContentAlignment ContentAlignment { get; set; } = ContentAlignment.MiddleLeft;
        public int ImageHorzOffset { get; set; }
        public bool ShowCaption { get; set; } = true;
        public bool ShowDescription { get; set; } = true;
        public int LineAnimationElementCount { get; set; }
        public WaitingAnimatorType WaitAnimationType { get; set; }
        /// <summary>
        /// Only the caption and description text are painted. WaitAnimationType,
        /// LineAnimationElementCount, ContentAlignment, AutoHeight and the general Appearance have
        /// no effect, unlike DevExpress, which also draws the animated wait indicator.
        /// </summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var cf = AppearanceCaption.Font ?? Font;
            var df = AppearanceDescription.Font ?? Font;
            int y = 2;
            if (ShowCaption) using (var b = new SolidBrush(AppearanceCaption.ForeColor.IsEmpty ? ForeColor : AppearanceCaption.ForeColor)) { e.Graphics.DrawString(_caption ?? "", cf, b, ImageHorzOffset, y); y += cf.Height + 2; }
            if (ShowDescription) using (var b = new SolidBrush(AppearanceDescription.ForeColor.IsEmpty ? ForeColor : AppearanceDescription.ForeColor)) e.Graphics.DrawString(_description ?? "", df, b, ImageHorzOffset, y);
        }
    }
    public enum WaitingAnimatorType { Default, Ring, Line, Bar }
}

namespace DevExpress.XtraSplashScreen
{
    public enum SplashFormStartPosition { Default, Manual }
    public enum ParentFormState { Locked, Unlocked }

    /// <summary>A splash form; a form of its own.</summary>
    public class SplashScreen : XtraForm
    {
        public SplashScreen() { FormBorderStyle = FormBorderStyle.None; StartPosition = FormStartPosition.CenterScreen; ShowInTaskbar = false; }
        public virtual void ProcessCommand(Enum cmd, object arg) { }
    }

    /// <summary>
    /// Shows one splash or wait form (the type given) without blocking and closes it. The form is
    /// created on the calling thread and shown modeless, so the caller's work goes on. A manager made
    /// for a parent is a component of it: disposed with it, it closes its form.
    /// </summary>
    public class SplashScreenManager : Component
    {
        readonly Control _parent;
        readonly Type _formType;
        Form _form;

        public SplashScreenManager() { }
        public SplashScreenManager(IContainer container) { container?.Add(this); }
        /// <summary>
        /// The useFadeIn and useFadeOut flags are ignored here, so the form appears and disappears
        /// at once. DevExpress animates the form's opacity when they are set.
        /// </summary>
        public SplashScreenManager(ContainerControl parent, Type splashFormType, bool useFadeIn, bool useFadeOut)
        {
            _parent = parent; _formType = splashFormType;
            if (parent != null) parent.Disposed += (s, e) => Dispose();
        }
        public SplashScreenManager(ContainerControl parent, Type splashFormType, bool useFadeIn, bool useFadeOut, Type typeOfParent) : this(parent, splashFormType, useFadeIn, useFadeOut) { }
        public SplashScreenManager(Form parentForm, Type splashFormType, bool useFadeIn, bool useFadeOut, bool allowGlowEffect) : this((ContainerControl)parentForm, splashFormType, useFadeIn, useFadeOut) { }

        public static SplashScreenManager Default { get; private set; }
        /// <summary>
        /// ClosingDelay is stored but never read; CloseWaitForm always closes at once.
        /// </summary>
        public int ClosingDelay { get; set; }
        public SplashFormStartPosition SplashFormStartPosition { get; set; }
        public Point SplashFormLocation { get; set; }
        public Type ActiveSplashFormTypeInfo => _formType;
        public bool IsSplashFormVisible => _form != null && !_form.IsDisposed && _form.Visible;
        internal Form Form => _form;

        public void ShowWaitForm()
        {
            if (IsSplashFormVisible || _formType == null) return;
            // The form is created and shown on the calling thread with Show and one Refresh, so it
            // repaints only when that thread pumps messages. DevExpress runs splash and wait forms
            // on a separate thread, where they keep animating while the caller is busy.
            _form = (Form)Activator.CreateInstance(_formType);
            _form.ShowInTaskbar = false;
            if (SplashFormStartPosition == SplashFormStartPosition.Manual) { _form.StartPosition = FormStartPosition.Manual; _form.Location = SplashFormLocation; }
            _form.Show();
            _form.Refresh();
            Default = this;
        }
        public void CloseWaitForm()
        {
            var f = _form;
            _form = null;
            if (f != null && !f.IsDisposed) { f.Close(); f.Dispose(); }
            if (Default == this) Default = null;
        }
        public void ShowSplashForm() => ShowWaitForm();
        public void CloseSplashForm() => CloseWaitForm();
        public void SetWaitFormCaption(string caption) { if (_form is DevExpress.XtraWaitForm.WaitForm w) { w.SetCaption(caption); w.Refresh(); } }
        public void SetWaitFormDescription(string description) { if (_form is DevExpress.XtraWaitForm.WaitForm w) { w.SetDescription(description); w.Refresh(); } }
        public void SendCommand(Enum cmd, object arg)
        {
            if (_form is DevExpress.XtraWaitForm.WaitForm w) w.ProcessCommand(cmd, arg);
            else if (_form is SplashScreen s) s.ProcessCommand(cmd, arg);
        }

        public static void ShowForm(Type type) => ShowForm(null, type, true, true, false);
        public static void ShowForm(Type type, bool useFadeIn, bool useFadeOut) => ShowForm(null, type, useFadeIn, useFadeOut, false);
        public static void ShowForm(Form parentForm, Type type) => ShowForm(parentForm, type, true, true, false);
        public static void ShowForm(Form parentForm, Type type, bool useFadeIn, bool useFadeOut) => ShowForm(parentForm, type, useFadeIn, useFadeOut, false);
        public static void ShowForm(Form parentForm, Type type, bool useFadeIn, bool useFadeOut, bool throwExceptionIfAlreadyOpened)
        {
            if (Default != null && Default.IsSplashFormVisible)
            {
                if (throwExceptionIfAlreadyOpened) throw new InvalidOperationException("Splash Form has already been opened");
                return;
            }
            new SplashScreenManager(parentForm, type, useFadeIn, useFadeOut).ShowWaitForm();
        }
        /// <summary>
        /// pendingTime is dropped, so the form is shown immediately. DevExpress waits that long
        /// first and skips the form if it is closed in the meantime.
        /// </summary>
        public static void ShowForm(Form parentForm, Type type, bool useFadeIn, bool useFadeOut, bool throwExceptionIfAlreadyOpened, int pendingTime) => ShowForm(parentForm, type, useFadeIn, useFadeOut, throwExceptionIfAlreadyOpened);
        /// <summary>
        /// startPos, location and parentFormState are dropped here, so the form centres on the
        /// screen and the parent is never locked. A Manual position works only through the
        /// SplashFormStartPosition and SplashFormLocation properties on an instance.
        /// </summary>
        public static void ShowForm(Form parentForm, Type type, bool useFadeIn, bool useFadeOut, SplashFormStartPosition startPos, Point location, ParentFormState parentFormState) => ShowForm(parentForm, type, useFadeIn, useFadeOut, false);
        public static void CloseForm() => CloseForm(false);
        public static void CloseForm(bool throwExceptionIfAlreadyClosed)
        {
            if (Default == null || !Default.IsSplashFormVisible)
            {
                if (throwExceptionIfAlreadyClosed) throw new InvalidOperationException("Splash Form has already been closed");
                return;
            }
            Default.CloseWaitForm();
        }
        /// <summary>
        /// closingDelay and parent are ignored, and the form closes at once.
        /// </summary>
        public static void CloseForm(bool throwExceptionIfAlreadyClosed, int closingDelay, Form parent) => CloseForm(throwExceptionIfAlreadyClosed);
        public static void CloseForm(bool throwExceptionIfAlreadyClosed, int closingDelay, Form parent, bool waitForSplashFormClose) => CloseForm(throwExceptionIfAlreadyClosed);
        protected override void Dispose(bool disposing) { if (disposing) CloseWaitForm(); base.Dispose(disposing); }
    }
}

namespace DevExpress.XtraEditors
{
    public class AutoCloseOptions
    {
        public int Delay { get; set; }
        public bool ShowTimerOnDefaultButton { get; set; }
    }
    public class XtraMessageShowingArgs : EventArgs
    {
        public XtraMessageShowingArgs(Form form) { Form = form; }
        public Form Form { get; }
        public XtraMessageBoxForm MessageBoxForm => Form as XtraMessageBoxForm;
    }
    public delegate void XtraMessageShowingEventHandler(object sender, XtraMessageShowingArgs e);
    public class XtraMessageBoxArgs
    {
        public XtraMessageBoxArgs() { }
        public XtraMessageBoxArgs(IWin32Window owner, string text, string caption, DialogResult[] buttons, Icon icon, int defaultButtonIndex)
        { Owner = owner; Text = text; Caption = caption; Buttons = buttons; Icon = icon; DefaultButtonIndex = defaultButtonIndex; }
        public IWin32Window Owner { get; set; }
        public string Text { get; set; }
        public string Caption { get; set; }
        public DialogResult[] Buttons { get; set; }
        public Icon Icon { get; set; }
        public Image ImageOptions { get; set; }
        public int DefaultButtonIndex { get; set; }
        public bool AllowHtmlText { get; set; }
        public AutoCloseOptions AutoCloseOptions { get; } = new AutoCloseOptions();
        public event XtraMessageShowingEventHandler Showing;
        internal void RaiseShowing(Form f) => Showing?.Invoke(this, new XtraMessageShowingArgs(f));
    }

    /// <summary>The message box window: the text and one SimpleButton per DialogResult.</summary>
    public class XtraMessageBoxForm : XtraForm
    {
        Timer _timer;
        public XtraMessageBoxForm(XtraMessageBoxArgs args)
        {
            Text = args.Caption ?? "";
            StartPosition = FormStartPosition.CenterParent;
            FormBorderStyle = FormBorderStyle.FixedDialog;
            MaximizeBox = MinimizeBox = false;
            ShowInTaskbar = false;
            ClientSize = new Size(420, 150);
            var buttons = (args.Buttons == null || args.Buttons.Length == 0) ? new[] { DialogResult.OK } : args.Buttons;
            var bar = new FlowLayoutPanel { Dock = DockStyle.Bottom, FlowDirection = FlowDirection.RightToLeft, Height = 44, Padding = new Padding(6) };
            var label = new Label { Dock = DockStyle.Fill, Text = args.Text ?? "", Padding = new Padding(12), TextAlign = ContentAlignment.MiddleLeft };
            Controls.Add(label);
            Controls.Add(bar);
            var made = new List<SimpleButton>();
            foreach (var r in buttons)
            {
                var b = new SimpleButton { Text = Caption(r), DialogResult = r, Width = 90 };
                Controls.Add(b);
                made.Add(b);
            }
            foreach (var b in Enumerable.Reverse(made)) bar.Controls.Add(b);
            int def = Math.Max(0, Math.Min(args.DefaultButtonIndex, made.Count - 1));
            AcceptButton = made[def];
            if (buttons.Contains(DialogResult.Cancel)) CancelButton = made[Array.IndexOf(buttons, DialogResult.Cancel)];
            // AutoCloseOptions.ShowTimerOnDefaultButton is ignored, so no countdown appears on the
            // button.
            if (args.AutoCloseOptions.Delay > 0)
            {
                _timer = new Timer { Interval = args.AutoCloseOptions.Delay };
                _timer.Tick += (s, e) => { _timer.Stop(); DialogResult = made[def].DialogResult; Close(); };
                Shown += (s, e) => _timer.Start();
            }
        }
        /// <summary>
        /// The button captions are fixed Italian strings, except OK, which falls through to the
        /// enum name. DevExpress takes them from its localization resources.
        /// </summary>
        static string Caption(DialogResult r)
        {
            switch (r)
            {
                case DialogResult.Yes: return "Sì";
                case DialogResult.No: return "No";
                case DialogResult.Cancel: return "Annulla";
                case DialogResult.Abort: return "Interrompi";
                case DialogResult.Retry: return "Riprova";
                case DialogResult.Ignore: return "Ignora";
                default: return r.ToString();
            }
        }
        protected override void Dispose(bool disposing) { if (disposing) _timer?.Dispose(); base.Dispose(disposing); }
    }

    /// <summary>Shows a modal message box and returns the button pressed.</summary>
    public static class XtraMessageBox
    {
        /// <summary>
        /// AllowHtmlText and SmartTextWrap are only stored and never read. Text is always plain
        /// label text, with no HTML tags interpreted.
        /// </summary>
        public static bool AllowHtmlText { get; set; }
        public static bool SmartTextWrap { get; set; }
        public static DialogResult Show(XtraMessageBoxArgs args)
        {
            using (var f = new XtraMessageBoxForm(args))
            {
                args.RaiseShowing(f);
                return args.Owner != null ? f.ShowDialog(args.Owner) : f.ShowDialog();
            }
        }
        static DialogResult[] Buttons(MessageBoxButtons b)
        {
            switch (b)
            {
                case MessageBoxButtons.OKCancel: return new[] { DialogResult.OK, DialogResult.Cancel };
                case MessageBoxButtons.YesNo: return new[] { DialogResult.Yes, DialogResult.No };
                case MessageBoxButtons.YesNoCancel: return new[] { DialogResult.Yes, DialogResult.No, DialogResult.Cancel };
                case MessageBoxButtons.RetryCancel: return new[] { DialogResult.Retry, DialogResult.Cancel };
                case MessageBoxButtons.AbortRetryIgnore: return new[] { DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore };
                default: return new[] { DialogResult.OK };
            }
        }
        static int Default(MessageBoxDefaultButton d) => d == MessageBoxDefaultButton.Button2 ? 1 : d == MessageBoxDefaultButton.Button3 ? 2 : 0;
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton)
            => Show(new XtraMessageBoxArgs(owner, text, caption, Buttons(buttons), null, Default(defaultButton)));
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => Show(owner, text, caption, buttons, icon, MessageBoxDefaultButton.Button1);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons) => Show(owner, text, caption, buttons, MessageBoxIcon.None);
        public static DialogResult Show(IWin32Window owner, string text, string caption) => Show(owner, text, caption, MessageBoxButtons.OK);
        public static DialogResult Show(IWin32Window owner, string text) => Show(owner, text, "");
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton) => Show(null, text, caption, buttons, icon, defaultButton);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => Show(null, text, caption, buttons, icon);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons) => Show(null, text, caption, buttons);
        public static DialogResult Show(string text, string caption) => Show(null, text, caption);
        public static DialogResult Show(string text) => Show(null, text, "");
    }
}

namespace DevExpress.XtraBars.Docking2010.Views.WindowsUI
{
    public class FlyoutCommand
    {
        public FlyoutCommand() { }
        public FlyoutCommand(string text, DialogResult result) { Text = text; Result = result; }
        public string Text { get; set; }
        public DialogResult Result { get; set; }
        public Image Image { get; set; }
    }
    public class FlyoutAction
    {
        public string Caption { get; set; }
        public string Description { get; set; }
        public Image Image { get; set; }
        public List<FlyoutCommand> Commands { get; } = new List<FlyoutCommand>();
    }
}

namespace DevExpress.XtraBars.Docking2010.Customization
{
    using DevExpress.XtraBars.Docking2010.Views.WindowsUI;
    public enum FlyoutStyle { MessageBox, Popup }
    public class FlyoutAppearance : AppearanceObject { }
    public class FlyoutProperties
    {
        public FlyoutStyle Style { get; set; }
        public Size ButtonSize { get; set; }
        public FlyoutAppearance Appearance { get; } = new FlyoutAppearance();
        public FlyoutAppearance AppearanceCaption { get; } = new FlyoutAppearance();
        public FlyoutAppearance AppearanceDescription { get; } = new FlyoutAppearance();
        public FlyoutAppearance AppearanceButtons { get; } = new FlyoutAppearance();
    }

    /// <summary>A modal dialog: an action's caption, text and commands, or a control with OK/Cancel.</summary>
    public class FlyoutDialog : XtraForm
    {
        Predicate<DialogResult> _canClose;
        public FlyoutDialog() { StartPosition = FormStartPosition.CenterParent; ShowInTaskbar = false; FormBorderStyle = FormBorderStyle.FixedDialog; MaximizeBox = MinimizeBox = false; }
        public FlyoutDialog(Form owner, FlyoutAction action) : this(owner, action, new FlyoutProperties(), null) { }
        /// <summary>
        /// FlyoutProperties.Style and all appearances except Appearance.ForeColor are ignored. The
        /// dialog is an ordinary fixed-border modal window centred on the owner, whereas DevExpress
        /// draws the flyout as an overlay across the owner form.
        /// </summary>
        public FlyoutDialog(Form owner, FlyoutAction action, FlyoutProperties properties, Predicate<DialogResult> canClose) : this()
        {
            Owner = owner;
            _canClose = canClose;
            Text = action.Caption ?? "";
            ClientSize = new Size(460, 170);
            var bar = new FlowLayoutPanel { Dock = DockStyle.Bottom, FlowDirection = FlowDirection.RightToLeft, Height = Math.Max(44, (properties?.ButtonSize.Height ?? 30) + 14), Padding = new Padding(6) };
            var text = new Label { Dock = DockStyle.Fill, Text = action.Description ?? "", Padding = new Padding(12), TextAlign = ContentAlignment.MiddleLeft };
            if (properties != null && !properties.Appearance.ForeColor.IsEmpty) text.ForeColor = properties.Appearance.ForeColor;
            Controls.Add(text);
            Controls.Add(bar);
            foreach (var c in Enumerable.Reverse(action.Commands))
            {
                var b = new SimpleButton { Text = c.Text, DialogResult = c.Result };
                if (properties != null && properties.ButtonSize.Width > 0) b.Size = properties.ButtonSize;
                bar.Controls.Add(b);
            }
            // A message without buttons is acknowledged by a click on it, Enter or Esc.
            if (action.Commands.Count == 0)
            {
                text.Click += (s, e) => DialogResult = DialogResult.OK;
                KeyPreview = true;
                KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter || e.KeyCode == Keys.Escape) DialogResult = DialogResult.OK; };
            }
        }
        /// <summary>
        /// The buttons and defaultButton arguments are ignored: this stub always adds Annulla and
        /// OK, with OK as the accept button. Annulla is not made the CancelButton, so Esc does not
        /// close the dialog.
        /// </summary>
        public FlyoutDialog(Form owner, string caption, Control content, MessageBoxButtons buttons, MessageBoxDefaultButton defaultButton) : this()
        {
            Owner = owner;
            Text = caption ?? "";
            ClientSize = new Size(Math.Max(300, content?.Width ?? 300), Math.Max(150, (content?.Height ?? 100) + 50));
            var bar = new FlowLayoutPanel { Dock = DockStyle.Bottom, FlowDirection = FlowDirection.RightToLeft, Height = 44, Padding = new Padding(6) };
            if (content != null) { content.Dock = DockStyle.Fill; Controls.Add(content); }
            Controls.Add(bar);
            bar.Controls.Add(new SimpleButton { Text = "Annulla", DialogResult = DialogResult.Cancel });
            var ok = new SimpleButton { Text = "OK", DialogResult = DialogResult.OK };
            bar.Controls.Add(ok);
            AcceptButton = ok;
        }
        protected override void OnFormClosing(FormClosingEventArgs e)
        {
            if (_canClose != null && !_canClose(DialogResult)) e.Cancel = true;
            base.OnFormClosing(e);
        }
        public static DialogResult Show(Form owner, FlyoutAction action) => Show(owner, action, new FlyoutProperties(), null);
        public static DialogResult Show(Form owner, FlyoutAction action, FlyoutProperties properties) => Show(owner, action, properties, null);
        public static DialogResult Show(Form owner, FlyoutAction action, FlyoutProperties properties, Predicate<DialogResult> canClose)
        {
            using (var f = new FlyoutDialog(owner, action, properties, canClose))
                return owner != null ? f.ShowDialog(owner) : f.ShowDialog();
        }
        public static DialogResult Show(Form owner, Control content) => Show(owner, content, new FlyoutAction());
        public static DialogResult Show(Form owner, Control content, FlyoutAction action)
        {
            using (var f = new FlyoutDialog(owner, action?.Caption, content, MessageBoxButtons.OKCancel, MessageBoxDefaultButton.Button1))
                return owner != null ? f.ShowDialog(owner) : f.ShowDialog();
        }
    }
}
