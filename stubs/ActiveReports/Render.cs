// Stand-in for the section-report library's drawing: paints recorded page operations with System.Drawing
// (Graphics in inches) and substitutes an installed CJK family for the Windows fonts the reports name.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Text;
using GrapeCity.ActiveReports.Document.Section;
using WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode;

namespace GrapeCity.ActiveReports
{
    internal static class FontMap
    {
        private static readonly Dictionary<string, string> map = new Dictionary<string, string>();
        private static HashSet<string> installed;
        private static string fallback;

        private static void Load()
        {
            if (installed != null) return;
            installed = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            using (var fc = new InstalledFontCollection())
                foreach (var f in fc.Families) installed.Add(f.Name);
            foreach (var cand in new[] { "MS Gothic", "ＭＳ ゴシック", "Noto Sans CJK JP", "Noto Sans JP", "IPAGothic", "TakaoGothic", "VL Gothic", "Noto Serif CJK JP" })
                if (installed.Contains(cand)) { fallback = cand; break; }
            if (fallback == null) fallback = FontFamily.GenericSansSerif.Name;
        }

        /// <summary>A family that renders Japanese: the reports' own when installed, else the CJK fallback.</summary>
        public static string DefaultFamily { get { Load(); return fallback; } }

        public static string Family(string name)
        {
            Load();
            if (string.IsNullOrEmpty(name)) return fallback;
            lock (map)
            {
                string r;
                if (!map.TryGetValue(name, out r))
                {
                    r = installed.Contains(name) ? name : fallback;
                    map[name] = r;
                }
                return r;
            }
        }

        public static Font Resolve(Font f)
        {
            if (f == null) return new Font(DefaultFamily, 10f);
            var fam = Family(f.OriginalFontName ?? f.Name);
            if (fam == f.Name) return f;
            return new Font(fam, f.SizeInPoints, f.Style, GraphicsUnit.Point);
        }
    }

    internal static class Painter
    {
        private static readonly Bitmap measureBmp = new Bitmap(1, 1);

        private static StringFormat Format(TextAlignment align, VerticalTextAlignment valign, bool vertical, WrapMode wrap)
        {
            var sf = new StringFormat(StringFormat.GenericTypographic);
            sf.FormatFlags &= ~StringFormatFlags.LineLimit;
            sf.FormatFlags |= StringFormatFlags.MeasureTrailingSpaces;
            if (wrap == WrapMode.NoWrap) sf.FormatFlags |= StringFormatFlags.NoWrap;
            if (vertical) sf.FormatFlags |= StringFormatFlags.DirectionVertical;
            sf.Alignment = align == TextAlignment.Center ? StringAlignment.Center : align == TextAlignment.Right ? StringAlignment.Far : StringAlignment.Near;
            sf.LineAlignment = valign == VerticalTextAlignment.Middle ? StringAlignment.Center : valign == VerticalTextAlignment.Bottom ? StringAlignment.Far : StringAlignment.Near;
            sf.Trimming = StringTrimming.None;
            return sf;
        }

        /// <summary>Text size in inches; width 0 means no wrapping.</summary>
        public static SizeF Measure(string text, Font font, float width)
        {
            lock (measureBmp)
                using (var g = Graphics.FromImage(measureBmp))
                {
                    g.PageUnit = GraphicsUnit.Inch;
                    var f = FontMap.Resolve(font);
                    var sf = Format(TextAlignment.Left, VerticalTextAlignment.Top, false, width > 0 ? WrapMode.WordWrap : WrapMode.NoWrap);
                    var s = string.IsNullOrEmpty(text) ? " " : text;
                    var size = width > 0 ? g.MeasureString(s, f, new SizeF(width, 1000f), sf) : g.MeasureString(s, f, new PointF(0, 0), sf);
                    if (string.IsNullOrEmpty(text)) size.Width = 0;
                    return size;
                }
        }

        public static void Text(Graphics g, string text, RectangleF r, Font font, Color fore, Color back, TextAlignment align, VerticalTextAlignment valign, bool vertical, WrapMode wrap)
        {
            if (back.A != 0)
                using (var b = new SolidBrush(back)) g.FillRectangle(b, r);
            if (string.IsNullOrEmpty(text)) return;
            var f = FontMap.Resolve(font);
            using (var sf = Format(align, valign, vertical, wrap))
            using (var b = new SolidBrush(fore))
            {
                var state = g.Save();
                g.IntersectClip(new RectangleF(r.X - 0.01f, r.Y - 0.01f, r.Width + 0.02f, r.Height + 0.02f));
                g.DrawString(text, f, b, r, sf);
                g.Restore(state);
            }
        }

        private static Pen MakePen(Color c, PenStyles style, float width)
        {
            var p = new Pen(c, width <= 1f ? 0f : width / 96f);
            switch (style)
            {
                case PenStyles.Dash: p.DashStyle = DashStyle.Dash; break;
                case PenStyles.Dot: p.DashStyle = DashStyle.Dot; break;
                case PenStyles.DashDot: p.DashStyle = DashStyle.DashDot; break;
                case PenStyles.DashDotDot: p.DashStyle = DashStyle.DashDotDot; break;
            }
            return p;
        }

        public static void Rect(Graphics g, RectangleF r, Color back, Color fore, PenStyles style, float width, bool ellipse)
        {
            if (back.A != 0)
                using (var b = new SolidBrush(back))
                    if (ellipse) g.FillEllipse(b, r); else g.FillRectangle(b, r);
            if (style == PenStyles.Transparent || fore.A == 0) return;
            using (var p = MakePen(fore, style, width))
                if (ellipse) g.DrawEllipse(p, r.X, r.Y, r.Width, r.Height); else g.DrawRectangle(p, r.X, r.Y, r.Width, r.Height);
        }

        public static void RoundRect(Graphics g, RectangleF r, float radius, Color back, Color fore, PenStyles style, float width)
        {
            float d = Math.Min(radius * 2, Math.Min(r.Width, r.Height));
            if (d <= 0) { Rect(g, r, back, fore, style, width, false); return; }
            using (var path = new GraphicsPath())
            {
                path.AddArc(r.X, r.Y, d, d, 180, 90);
                path.AddArc(r.Right - d, r.Y, d, d, 270, 90);
                path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90);
                path.AddArc(r.X, r.Bottom - d, d, d, 90, 90);
                path.CloseFigure();
                if (back.A != 0) using (var b = new SolidBrush(back)) g.FillPath(b, path);
                if (style != PenStyles.Transparent && fore.A != 0) using (var p = MakePen(fore, style, width)) g.DrawPath(p, path);
            }
        }

        public static void Line(Graphics g, float x1, float y1, float x2, float y2, Color c, PenStyles style, float width)
        {
            if (style == PenStyles.Transparent || c.A == 0) return;
            using (var p = MakePen(c, style, width)) g.DrawLine(p, x1, y1, x2, y2);
        }

        public static PenStyles ToPen(BorderLineStyle s)
        {
            switch (s)
            {
                case BorderLineStyle.None: return PenStyles.Transparent;
                case BorderLineStyle.Dash: case BorderLineStyle.ThickDash: return PenStyles.Dash;
                case BorderLineStyle.Dot: case BorderLineStyle.ThickDot: return PenStyles.Dot;
                case BorderLineStyle.DashDot: case BorderLineStyle.ThickDashDot: return PenStyles.DashDot;
                case BorderLineStyle.DashDotDot: case BorderLineStyle.ThickDashDotDot: return PenStyles.DashDotDot;
                default: return PenStyles.Solid;
            }
        }
        public static float Weight(BorderLineStyle s)
        {
            return s >= BorderLineStyle.ThickSolid || s == BorderLineStyle.ExtraThickSolid ? 2f : 1f;
        }
    }
}
