/*
 * Shows an XtraMessageBox with a caption, text, a button set chosen by message kind and an
 * optional auto-close delay, and returns the button pressed. Before the box appears, the Showing
 * handler gives its buttons a 16x16 SVG icon loaded from the configured image folder.
 */
using DevExpress.Utils.Svg;
using DevExpress.XtraEditors;
using System.Drawing;
using System.Windows.Forms;


namespace CALRIRIA.UTILITY.MESSAGE
{
    public class MESSAGGEBOX
    {

        public static DialogResult Mostra(string iCaption, string iTesto, COSTANTI.Interfacce.Messaggio.Tipo itipo, int iDelay)
        {
            var args = new XtraMessageBoxArgs();
            args.Caption = iCaption;
            args.Text = iTesto;
            // Only a positive delay is applied; zero or a negative value leaves auto-close as it
            // was.
            if (iDelay > 0)
            {
                args.AutoCloseOptions.Delay = iDelay;
            }
            // Successo, Domanda3 and any other kind not listed leave Buttons unset.
            switch (itipo)
            {
                case COSTANTI.Interfacce.Messaggio.Tipo.Avviso:
                    args.Buttons = new DialogResult[] { DialogResult.OK };
                    break;
                case COSTANTI.Interfacce.Messaggio.Tipo.DOMANDA:
                    args.Buttons = new DialogResult[] { DialogResult.Yes, DialogResult.No };
                    break;
                case COSTANTI.Interfacce.Messaggio.Tipo.Informazioni:
                    args.Buttons = new DialogResult[] { DialogResult.OK };
                    break;
                case COSTANTI.Interfacce.Messaggio.Tipo.ERRORE:
                    args.Buttons = new DialogResult[] { DialogResult.OK };
                    break;
            }

            args.Showing += Args_Showing;
            return XtraMessageBox.Show(args);
        }
        static void Args_Showing(object sender, XtraMessageShowingArgs e)
        {

            // Only direct children of the message form are scanned. The button's DialogResult
            // name, upper-cased, picks the icon file: DialogResult.Yes becomes "YES" and loads
            // yes.svg. Other results such as Cancel get the icon size but no image.
            foreach (Control item in e.Form.Controls)
            {
                SimpleButton simple = item as SimpleButton;
                if (simple != null)
                {
                    simple.ImageOptions.SvgImageSize = new Size(16, 16);
                    switch (simple.DialogResult.ToString().ToUpper())
                    {
                        case "YES":
                            simple.ImageOptions.SvgImage = SvgImage.FromFile(CALRIRIA.STRUTTURE.CARTELLE.Configurazioni.Img + @"\MESSAGEBOX\yes.svg");
                            break;
                        case "NO":
                            simple.ImageOptions.SvgImage = SvgImage.FromFile(CALRIRIA.STRUTTURE.CARTELLE.Configurazioni.Img + @"\MESSAGEBOX\no.svg");
                            break;
                        case "OK":
                            simple.ImageOptions.SvgImage = SvgImage.FromFile(CALRIRIA.STRUTTURE.CARTELLE.Configurazioni.Img + @"\MESSAGEBOX\ok.svg");
                            break;
                    }
                }
            }

        }
    }
}
