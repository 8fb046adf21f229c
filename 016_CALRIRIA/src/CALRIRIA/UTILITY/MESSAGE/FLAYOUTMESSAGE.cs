/*
 * Shows modal DevExpress flyout dialogs over a form. Mostra builds a FlyoutAction whose buttons
 * depend on the message kind and colours its border and text by the same kind. It then passes a
 * close predicate to FlyoutDialog.Show and returns the DialogResult of the button pressed. The two
 * static predicates decide which results may close the dialog, and Domanda3 swaps in the second
 * one. MostraUCDialog instead hosts any control with OK/Cancel buttons and keeps the flyout sized
 * to its owner.
 */
using DevExpress.XtraBars.Docking2010.Customization;
using DevExpress.XtraBars.Docking2010.Views.WindowsUI;
using DevExpress.XtraEditors;
using System;
using System.Drawing;
using System.Windows.Forms;

namespace CALRIRIA.UTILITY.MESSAGE
{
    public class FLAYOUTMESSAGE
    {


        public static DialogResult Mostra(Form owner, string iCaption, string iTesto, COSTANTI.Interfacce.Messaggio.Tipo itipo)
        {
            FlyoutAction action = new FlyoutAction
            {
                Caption = iCaption,
                Description = iTesto
            };


            // Default close rule: canCloseFunc refuses a Cancel result, so the dialog stays open
            // whenever Cancel is returned.
            Predicate<DialogResult> canClose = canCloseFunc;
            switch (itipo)
            {
                case COSTANTI.Interfacce.Messaggio.Tipo.DOMANDA:
                    {
                        // DOMANDA reports SI as OK, not Yes, so callers must compare against
                        // DialogResult.OK; Domanda3 below uses Yes for the same text.
                        FlyoutCommand cmdok = new FlyoutCommand() { Text = @"SI", Result = DialogResult.OK };
                        FlyoutCommand cmdno = new FlyoutCommand() { Text = @"NO", Result = DialogResult.No };
                        action.Commands.Add(cmdok);
                        action.Commands.Add(cmdno);
                        break;
                    }

                case COSTANTI.Interfacce.Messaggio.Tipo.Domanda3:
                    {
                        FlyoutCommand cmdyes = new FlyoutCommand() { Text = @"SI", Result = DialogResult.Yes };
                        FlyoutCommand cmdno = new FlyoutCommand() { Text = @"NO", Result = DialogResult.No };
                        FlyoutCommand cmdcanc = new FlyoutCommand() { Text = @"ANNULLA", Result = DialogResult.Cancel };
                        action.Commands.Add(cmdyes);
                        action.Commands.Add(cmdno);
                        action.Commands.Add(cmdcanc);
                        // Domanda3 offers ANNULLA returning Cancel, which canCloseFunc would
                        // refuse; canCloseFunc2 only blocks Abort, so each of the three buttons
                        // closes the dialog.
                        canClose = canCloseFunc2;
                        break;

                    }
                // These kinds get a single OK button; a kind missing from this switch gets no
                // commands at all.
                case COSTANTI.Interfacce.Messaggio.Tipo.ERRORE:
                case COSTANTI.Interfacce.Messaggio.Tipo.Avviso:
                case COSTANTI.Interfacce.Messaggio.Tipo.Successo:
                case COSTANTI.Interfacce.Messaggio.Tipo.Informazioni:
                    {
                        FlyoutCommand cmd = new FlyoutCommand() { Text = @"OK", Result = DialogResult.OK };
                        action.Commands.Add(cmd);
                        break;
                    }
            }

            FlyoutProperties properties = new FlyoutProperties();
            properties.ButtonSize = new Size(100, 40);
            properties.Style = FlyoutStyle.Popup;
            // Only border and text colour vary by kind; Domanda3 and any unlisted kind keep the
            // default appearance.
            switch (itipo)
            {
                case COSTANTI.Interfacce.Messaggio.Tipo.Successo:
                    {
                        properties.Appearance.BorderColor = Color.DarkGreen;
                        properties.Appearance.ForeColor = Color.Black;
                        break;
                    }
                case COSTANTI.Interfacce.Messaggio.Tipo.DOMANDA:
                    {
                        properties.Appearance.BorderColor = Color.Blue;
                        properties.Appearance.ForeColor = Color.Black;
                        break;
                    }
                case COSTANTI.Interfacce.Messaggio.Tipo.Informazioni:
                    {
                        properties.Appearance.BorderColor = Color.Navy;
                        properties.Appearance.ForeColor = Color.Navy;
                        break;
                    }
                case COSTANTI.Interfacce.Messaggio.Tipo.Avviso:
                    {
                        properties.Appearance.BorderColor = Color.Gold;
                        properties.Appearance.ForeColor = Color.Black;
                        break;

                    }
                case COSTANTI.Interfacce.Messaggio.Tipo.ERRORE:
                    {
                        properties.Appearance.BorderColor = Color.Red;
                        properties.Appearance.ForeColor = Color.Red;
                        break;
                    }

            }


            return FlyoutDialog.Show(owner, action, properties, canClose);
        }

        /// <summary>
        /// Close predicate for every kind except Domanda3: any result other than Cancel lets the
        /// flyout close.
        /// </summary>
        static bool canCloseFunc(DialogResult parameter)
        {

            switch (parameter)
            {
                case DialogResult.Cancel:
                    return false;
                default:
                    return true;
            }
        }

        /// <summary>
        /// Close predicate for Domanda3: only Abort keeps the flyout open, and none of its buttons
        /// return Abort.
        /// </summary>
        static bool canCloseFunc2(DialogResult parameter)
        {
            switch (parameter)
            {
                case DialogResult.Abort:
                    return false;
                default:
                    return true;
            }
        }
        /// <summary>
        /// Mostra un caption a scelta visualizzando un User Control desiso
        /// </summary>
        /// <param name="iCaption"></param>
        /// <param name="ucControl"></param>
        /// <returns></returns>
        public static DialogResult MostraUCDialog(Form owner, string iCaption, Control ucControl)
        {
            // The control is shown with OK and Cancel buttons, with the first as default; owner is
            // not passed here and is only used to size the flyout.
            FlyoutDialog fd = new FlyoutDialog(null, iCaption, ucControl, MessageBoxButtons.OKCancel, MessageBoxDefaultButton.Button1);

            // Every size change forces the flyout back to the owner's full width and height and
            // moves it to point (0,0).
            fd.SizeChanged += (ss, ee) =>
            {
                fd.Size = new System.Drawing.Size(owner.Size.Width, owner.Size.Height);
                fd.Location = new System.Drawing.Point(0, 0);
            };

            return fd.ShowDialog();
        }
    }
}
