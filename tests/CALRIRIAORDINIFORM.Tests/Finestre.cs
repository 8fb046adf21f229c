using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;

namespace CALRIRIAORDINIFORM.Tests
{
    /// <summary>
    /// Runs a test body on its own STA thread with the program's culture (it-IT) and answers what the
    /// forms show modally, as a user would: a message (FlyoutDialog) is recorded and answered with its
    /// first OK/Yes button (Yes where it has none); a print preview's text is recorded and the preview
    /// closed; another modal form is handed to the action given for its type (it may open further
    /// dialogs, answered the same way) and closed if the action left it open.
    /// </summary>
    sealed class Finestre
    {
        public readonly List<string> Messaggi = new List<string>();
        public readonly List<string> Anteprime = new List<string>();
        readonly Dictionary<string, Action<Form>> _azioni = new Dictionary<string, Action<Form>>();
        readonly HashSet<Form> _visti = new HashSet<Form>();
        // Mono marks a form once its Shown is raised; while it maps the window it already runs timer ticks.
        static readonly FieldInfo Mostrata = typeof(Form).GetField("shown_raised", BindingFlags.Instance | BindingFlags.NonPublic);

        public Finestre Quando(string tipo, Action<Form> azione) { _azioni[tipo] = azione; return this; }

        public void Esegui(Action<Finestre> corpo)
        {
            Exception errore = null;
            var t = new Thread(() =>
            {
                Thread.CurrentThread.CurrentCulture = Thread.CurrentThread.CurrentUICulture = new CultureInfo("it-IT");
                var timer = Risponditore();
                try { corpo(this); }
                catch (Exception ex) { errore = ex; }
                finally { timer.Dispose(); }
            });
            t.SetApartmentState(ApartmentState.STA);
            t.Start();
            if (!t.Join(TimeSpan.FromMinutes(4))) throw new TimeoutException("the forms did not finish");
            if (errore != null) throw new Exception(errore.ToString(), errore);
        }

        /// <summary>A timer that answers; each action gets its own for the dialogs it opens (a timer's tick is not re-entered).</summary>
        System.Windows.Forms.Timer Risponditore()
        {
            var timer = new System.Windows.Forms.Timer { Interval = 100 };
            timer.Tick += (s, e) => Rispondi();
            timer.Start();
            return timer;
        }

        void Rispondi()
        {
            foreach (Form f in Application.OpenForms.Cast<Form>().ToList())
            {
                if (!f.Modal || !f.Visible || !(bool)Mostrata.GetValue(f) || !_visti.Add(f)) continue;
                if (f is DevExpress.XtraBars.Docking2010.Customization.FlyoutDialog)
                {
                    Messaggi.Add(string.Join(" ", Tutti(f).OfType<Label>().Select(l => l.Text)));
                    var si = Tutti(f).OfType<Button>().FirstOrDefault(b => b.DialogResult == DialogResult.OK || b.DialogResult == DialogResult.Yes);
                    if (si != null) si.PerformClick(); else f.DialogResult = DialogResult.Yes;
                }
                else if (_azioni.TryGetValue(f.GetType().Name, out var azione))
                {
                    Attendi(5);
                    using (Risponditore()) azione(f);
                    if (!f.IsDisposed && f.Visible) f.Close();
                }
                else
                {
                    var testo = Tutti(f).OfType<TextBox>().FirstOrDefault(x => x.Multiline && x.ReadOnly);
                    if (testo != null) Anteprime.Add(testo.Text);
                    f.Close();
                }
            }
        }

        /// <summary>Lets the forms handle their pending events (Shown, loads, the answers above).</summary>
        public static void Attendi(int giri = 20)
        {
            for (int i = 0; i < giri; i++) { Application.DoEvents(); Thread.Sleep(20); }
        }

        public static IEnumerable<Control> Tutti(Control c)
        {
            foreach (Control x in c.Controls)
            {
                yield return x;
                foreach (var y in Tutti(x)) yield return y;
            }
        }

        /// <summary>A control of a form by its name (the designers' private fields).</summary>
        public static T Campo<T>(object form, string nome) where T : class =>
            (T)form.GetType().GetField(nome, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public).GetValue(form);

        /// <summary>
        /// Clicks a button as a user does, then lets the forms work while the button's form is open
        /// (Mono: DoEvents after a modal form closed takes the end of its modal loop away).
        /// </summary>
        public static void Clic(Button b)
        {
            var form = b.FindForm();
            b.PerformClick();
            if (form != null && !form.IsDisposed && form.Visible) Attendi();
        }
    }
}
