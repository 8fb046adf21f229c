/*
 * A DevExpress wait form whose caption and description overrides pass the text to the base form
 * and also copy it onto the embedded progress panel, which is what shows it.
 */
using System;
using DevExpress.XtraWaitForm;

namespace CALRIRIA.GRIGLIE.uc
{
    public partial class WaitFormGriglia : WaitForm
    {
        public WaitFormGriglia()
        {
            InitializeComponent();
            // AutoHeight lets the panel resize its height to fit the text.
            this.progressPanel1.AutoHeight = true;
        }

        #region Overrides

        public override void SetCaption(string caption)
        {
            base.SetCaption(caption);
            this.progressPanel1.Caption = caption;
        }

        public override void SetDescription(string description)
        {
            base.SetDescription(description);
            this.progressPanel1.Description = description;
        }

        public override void ProcessCommand(Enum cmd, object arg)
        {
            base.ProcessCommand(cmd, arg);
        }

        #endregion
    }
}
