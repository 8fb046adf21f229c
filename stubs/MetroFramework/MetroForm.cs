// Stand-in for MetroFramework (not served): MetroForm, the base of 002's form, is a plain WinForms Form.
namespace MetroFramework.Forms
{
    public class MetroForm : System.Windows.Forms.Form { }
}
