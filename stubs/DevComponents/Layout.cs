// Stand-in for DevComponents DotNetBar Layout (commercial, not served): a layout control that places
// its items' controls side by side, sized in percent of its width/height or in pixels, starting a new
// line where the next item doesn't fit.
using System.Collections.ObjectModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar.Layout
{
    public abstract class LayoutItemBase
    {
        public string Name { get; set; }
        public string Text { get; set; }
        public bool TextVisible { get; set; } = true;
        public int Width { get; set; } = 100;
        public int Height { get; set; } = 100;
        public eLayoutSizeType WidthType { get; set; }
        public eLayoutSizeType HeightType { get; set; }
        public Size MinSize { get; set; }
    }

    public class LayoutControlItem : LayoutItemBase
    {
        public Control Control { get; set; }
    }

    public class LayoutItemCollection : Collection<LayoutItemBase>
    {
        public void AddRange(LayoutItemBase[] items) { foreach (var i in items) Add(i); }
    }

    public class LayoutGroup : LayoutItemBase
    {
        public LayoutItemCollection Items { get; } = new LayoutItemCollection();
    }

    public class LayoutControl : Panel
    {
        public LayoutGroup RootGroup { get; } = new LayoutGroup();

        protected override void OnLayout(LayoutEventArgs levent)
        {
            base.OnLayout(levent);
            var area = DisplayRectangle;
            int x = area.Left, y = area.Top, lineHeight = 0;
            foreach (var item in RootGroup.Items)
            {
                int w = item.WidthType == eLayoutSizeType.Percent ? area.Width * item.Width / 100 : item.Width;
                int h = item.HeightType == eLayoutSizeType.Percent ? area.Height * item.Height / 100 : item.Height;
                w = System.Math.Max(w, item.MinSize.Width); h = System.Math.Max(h, item.MinSize.Height);
                // An item that doesn't fit beside the ones before it starts a new line.
                if (x > area.Left && x + w > area.Right) { x = area.Left; y += lineHeight; lineHeight = 0; }
                if (item is LayoutControlItem ci && ci.Control != null) ci.Control.Bounds = new Rectangle(x, y, w, h);
                x += w; lineHeight = System.Math.Max(lineHeight, h);
            }
        }
    }
}
