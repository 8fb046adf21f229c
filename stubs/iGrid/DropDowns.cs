// Stand-in for the grid core of EvteRio.Windows.iGridLib (its engine is not in the repository):
// the drop-down contract a cell or column header opens (018's filter box implements it) and
// iGDropDownList, a plain list of items for cells (015's forms use it). Written from the callers.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace EvteRio.Windows.iGridLib
{
    /// <summary>A control the grid shows under a cell or column header and notifies as it shows and hides.</summary>
    public interface IiGDropDownControl
    {
        Control GetDropDownControl(iGrid grid, Font font, Type interfaceType);
        bool AutoSubstitution { get; }
        bool CloseButton { get; }
        bool CommitOnHide { get; }
        ImageList ImageList { get; }
        /// <summary>Whether the grid closes a column header drop-down when its rows change.</summary>
        bool HideColHdrDropDown { get; }
        bool Sizeable { get; }
        string Text { get; }
        void SetTextRenderingHint(System.Drawing.Text.TextRenderingHint textRenderingHint);
        void OnShowing();
        void OnShow();
        void OnHide();
        int Width { get; }
        int Height { get; }
        object GetItemByText(string text);
        object GetItemByValue(object value, bool firstByOrder);
        int GetItemImageIndex(object item);
        object GetItemValue(object item);
        object SelectedItem { get; set; }
    }

    public class iGDropDownListItem
    {
        public iGDropDownListItem(object value, string text) { Value = value; Text = text; }
        public object Value { get; set; }
        public string Text { get; set; }
        public override string ToString() { return Text ?? Convert.ToString(Value); }
    }

    /// <summary>A list of values to pick a cell's value from; the grid commits the picked item's value.</summary>
    [ToolboxItem(true)]
    public class iGDropDownList : Component, IiGDropDownControl
    {
        private readonly List<iGDropDownListItem> fItems = new List<iGDropDownListItem>();
        private ListBox fList;
        private object fSelected;

        public int MaxVisibleRowCount { get; set; } = 8;
        /// <summary>The values to pick from, each with the text the list shows.</summary>
        public IList<iGDropDownListItem> Items { get { return fItems; } }

        public Control GetDropDownControl(iGrid grid, Font font, Type interfaceType)
        {
            if (fList == null)
            {
                fList = new ListBox { BorderStyle = BorderStyle.FixedSingle, IntegralHeight = false };
                fList.MouseClick += (s, e) => Pick();
                fList.KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter) Pick(); };
            }
            fList.Font = font;
            fList.Items.Clear();
            foreach (var i in fItems) fList.Items.Add(i);
            fList.SelectedItem = fSelected;
            fList.Size = new Size(Math.Max(120, grid.Width / 3), fList.ItemHeight * Math.Max(1, Math.Min(MaxVisibleRowCount, fItems.Count)) + 4);
            return fList;
        }

        private void Pick()
        {
            fSelected = fList.SelectedItem;
            var popup = fList.Parent as ToolStripDropDown;
            if (popup != null) popup.Close(ToolStripDropDownCloseReason.ItemClicked);
        }

        public bool AutoSubstitution { get { return true; } }
        public bool CloseButton { get { return false; } }
        public bool CommitOnHide { get { return true; } }
        public ImageList ImageList { get; set; }
        public bool HideColHdrDropDown { get { return true; } }
        public bool Sizeable { get { return false; } }
        public string Text { get { return null; } }
        public void SetTextRenderingHint(System.Drawing.Text.TextRenderingHint textRenderingHint) { }
        public void OnShowing() { }
        public void OnShow() { if (fList != null) fList.Focus(); }
        public void OnHide() { }
        public int Width { get { return fList == null ? 0 : fList.Width; } }
        public int Height { get { return fList == null ? 0 : fList.Height; } }
        public object GetItemByText(string text) { return fItems.Find(i => string.Equals(i.ToString(), text, StringComparison.CurrentCultureIgnoreCase)); }
        public object GetItemByValue(object value, bool firstByOrder) { return fItems.Find(i => Equals(i.Value, value)); }
        public int GetItemImageIndex(object item) { return -1; }
        public object GetItemValue(object item) { var i = item as iGDropDownListItem; return i == null ? null : i.Value; }
        public object SelectedItem { get { return fSelected; } set { fSelected = value; } }
    }
}

namespace EvteRio.Windows.iGridLib
{
    /// <summary>Helpers the add-ins (018 filtering, 006 printing) share with the grid.</summary>
    public static partial class iGInternalInfrastructure
    {
        /// <summary>
        /// Designer serialization of nested option objects (UI strings, colours): an object is
        /// written when one of its public writable properties differs from a fresh instance's,
        /// and Reset puts those values back.
        /// </summary>
        public static class iGSerializeManager
        {
            private static object Fresh(object o)
            {
                foreach (var c in o.GetType().GetConstructors(System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.Public | System.Reflection.BindingFlags.NonPublic))
                {
                    var ps = c.GetParameters();
                    if (ps.Length == 0) return c.Invoke(null);
                    if (ps.Length == 1 && !ps[0].ParameterType.IsValueType) return c.Invoke(new object[] { null });
                }
                return null;
            }

            private static IEnumerable<System.Reflection.PropertyInfo> Props(object o)
            {
                foreach (var p in o.GetType().GetProperties())
                    if (p.CanRead && p.CanWrite && p.GetIndexParameters().Length == 0) yield return p;
            }

            public static bool ShouldSerialize(object o)
            {
                if (o == null) return false;
                var fresh = Fresh(o);
                if (fresh == null) return true;
                foreach (var p in Props(o))
                    if (!Equals(p.GetValue(o, null), p.GetValue(fresh, null))) return true;
                return false;
            }

            public static void Reset(object o)
            {
                if (o == null) return;
                var fresh = Fresh(o);
                if (fresh == null) return;
                foreach (var p in Props(o)) p.SetValue(o, p.GetValue(fresh, null), null);
            }
        }
    }

    /// <summary>Shows a flags enumeration in the property grid (006's printing options).</summary>
    public class iGFlagsEnumConverter : EnumConverter
    {
        public iGFlagsEnumConverter(Type type) : base(type) { }
    }
}
