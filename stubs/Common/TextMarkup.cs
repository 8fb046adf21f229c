// Part of the stand-ins for DevExpress and DevComponents (commercial, not served), compiled into both:
// the text markup their labels draw (DotNetBar's markup, DevExpress's AllowHtmlString).
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Net;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace StandIns
{
    /// <summary>
    /// The controls' text markup: &lt;b&gt;, &lt;i&gt;, &lt;u&gt;, &lt;font color=".."&gt;, &lt;br/&gt;
    /// (a new line) and &lt;p&gt; (a paragraph, on lines of its own); other tags are left out of the text.
    /// </summary>
    internal static class TextMarkup
    {
        private static readonly Regex Tag = new Regex(@"<\s*(/?)\s*([a-zA-Z]+)([^>]*?)(/?)\s*>");
        private const TextFormatFlags Flags = TextFormatFlags.NoPadding | TextFormatFlags.NoPrefix | TextFormatFlags.SingleLine;
        private static readonly Regex ColorAttr = new Regex(@"color\s*=\s*['""]?([^'""\s>]+)", RegexOptions.IgnoreCase);

        internal static bool Has(string text) => !string.IsNullOrEmpty(text) && Tag.IsMatch(text);

        private struct Run { public string Text; public FontStyle Style; public Color Color; }

        /// <summary>The text split into runs of one style; a null Text is a line break.</summary>
        private static List<Run> Parse(string text, Color fore)
        {
            var runs = new List<Run>();
            var style = FontStyle.Regular;
            var colors = new Stack<Color>();
            colors.Push(fore);
            int at = 0, paragraphEnd = -1;
            foreach (Match m in Tag.Matches(text))
            {
                if (m.Index > at) runs.Add(new Run { Text = WebUtility.HtmlDecode(text.Substring(at, m.Index - at)), Style = style, Color = colors.Peek() });
                at = m.Index + m.Length;
                bool closing = m.Groups[1].Value == "/";
                switch (m.Groups[2].Value.ToLowerInvariant())
                {
                    case "br": runs.Add(new Run()); break;
                    case "p": if (LineHasText(runs)) { runs.Add(new Run()); paragraphEnd = runs.Count; } break;
                    case "b": style = closing ? style & ~FontStyle.Bold : style | FontStyle.Bold; break;
                    case "i": style = closing ? style & ~FontStyle.Italic : style | FontStyle.Italic; break;
                    case "u": style = closing ? style & ~FontStyle.Underline : style | FontStyle.Underline; break;
                    case "font":
                        if (closing) { if (colors.Count > 1) colors.Pop(); }
                        else if (m.Groups[4].Value != "/") colors.Push(ColorOf(ColorAttr.Match(m.Groups[3].Value), colors.Peek()));
                        break;
                }
            }
            if (at < text.Length) runs.Add(new Run { Text = WebUtility.HtmlDecode(text.Substring(at)), Style = style, Color = colors.Peek() });
            if (paragraphEnd == runs.Count) runs.RemoveAt(runs.Count - 1);
            return runs;
        }

        /// <summary>Whether the last line of the runs holds more than blanks.</summary>
        private static bool LineHasText(List<Run> runs)
        {
            for (int i = runs.Count - 1; i >= 0 && runs[i].Text != null; i--)
                if (runs[i].Text.Trim().Length > 0) return true;
            return false;
        }

        private static Color ColorOf(Match m, Color otherwise)
        {
            if (!m.Success) return otherwise;
            try { return ColorTranslator.FromHtml(m.Groups[1].Value); } catch (Exception) { return otherwise; }
        }

        /// <summary>
        /// Draws the runs word by word, wrapping at the bounds' width when wrap is set, and returns the size
        /// the text takes; with no Graphics it only measures.
        /// </summary>
        internal static Size Draw(Graphics g, string text, Font font, Color fore, Rectangle bounds, bool wrap, StringAlignment horizontal, StringAlignment vertical)
        {
            Size Measure(string s, Font f) => g == null ? TextRenderer.MeasureText(s, f, Size.Empty, Flags) : TextRenderer.MeasureText(g, s, f, Size.Empty, Flags);
            var lines = new List<List<(string Text, Font Font, Color Color, int Width)>> { new List<(string, Font, Color, int)>() };
            var fonts = new Dictionary<FontStyle, Font>();
            int x = 0;
            try
            {
                foreach (var run in Parse(text, fore))
                {
                    if (run.Text == null) { lines.Add(new List<(string, Font, Color, int)>()); x = 0; continue; }
                    if (!fonts.TryGetValue(run.Style, out var f)) fonts[run.Style] = f = run.Style == font.Style ? font : new Font(font, run.Style);
                    // Measuring leaves out trailing blanks: a blank is the width "x x" has over "xx".
                    int blank = Measure("x x", f).Width - Measure("xx", f).Width;
                    foreach (Match w in Regex.Matches(run.Text, @"\S+|\s+"))
                    {
                        bool space = char.IsWhiteSpace(w.Value[0]);
                        if (space && x == 0) continue;
                        int width = space ? blank * w.Length : Measure(w.Value, f).Width;
                        if (wrap && !space && x > 0 && x + width > bounds.Width) { lines.Add(new List<(string, Font, Color, int)>()); x = 0; }
                        lines[lines.Count - 1].Add((space ? "" : w.Value, f, run.Color, width));
                        x += width;
                    }
                }
                int lineHeight = font.Height;
                var size = new Size(lines.Max(l => l.Sum(w => w.Width)), lines.Count * lineHeight);
                if (g == null) return size;
                int y = bounds.Top + (vertical == StringAlignment.Center ? (bounds.Height - size.Height) / 2 : vertical == StringAlignment.Far ? bounds.Height - size.Height : 0);
                foreach (var line in lines)
                {
                    int width = line.Sum(w => w.Width);
                    int left = bounds.Left + (horizontal == StringAlignment.Center ? (bounds.Width - width) / 2 : horizontal == StringAlignment.Far ? bounds.Width - width : 0);
                    foreach (var w in line)
                    {
                        TextRenderer.DrawText(g, w.Text, w.Font, new Point(left, y), w.Color, Flags);
                        left += w.Width;
                    }
                    y += lineHeight;
                }
                return size;
            }
            finally
            {
                foreach (var f in fonts.Values) if (f != font) f.Dispose();
            }
        }
    }
}
