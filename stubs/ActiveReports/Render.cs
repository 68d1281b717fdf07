// Stand-in for the section-report library's drawing: paints recorded page operations with System.Drawing
// (Graphics in inches) and substitutes an installed CJK family for the Windows fonts the reports name.
using System;
using System.Collections.Generic;
using System.Linq;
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

        /// <summary>The font at its point size scaled to s pixels per inch (a pixel-unit font: no DPI conversion).</summary>
        public static Font Scaled(Font font, float s, GraphicsUnit unit = GraphicsUnit.Pixel)
        {
            var f = FontMap.Resolve(font);
            // On a printer surface (drawn in points) a point-unit font keeps text and shapes in one scale;
            // libgdiplus sizes it as if at 96 dpi there, hence 72/96.
            if (unit == GraphicsUnit.Point) return new Font(f.FontFamily, Math.Max(0.5f, f.SizeInPoints / 72f * s * 72f / 96f), f.Style, GraphicsUnit.Point);
            return new Font(f.FontFamily, Math.Max(0.5f, f.SizeInPoints / 72f * s), f.Style, GraphicsUnit.Pixel);
        }

        private const float MeasureDpi = 960f;

        /// <summary>Text size in inches; width 0 means no wrapping; asDrawn: lines Text leaves unwrapped are not wrapped.</summary>
        public static SizeF Measure(string text, Font font, float width, bool asDrawn = false)
        {
            lock (measureBmp)
                using (var g = Graphics.FromImage(measureBmp))
                using (var f = Scaled(font, MeasureDpi))
                {
                    g.PageUnit = GraphicsUnit.Pixel;
                    var s = string.IsNullOrEmpty(text) ? " " : text;
                    if (asDrawn && width > 0 && Unwrapped(g, f, s, width)) width = 0;
                    var sf = Format(TextAlignment.Left, VerticalTextAlignment.Top, false, width > 0 ? WrapMode.WordWrap : WrapMode.NoWrap);
                    var size = width > 0 ? g.MeasureString(s, f, new SizeF(width * MeasureDpi, 100000f), sf) : g.MeasureString(s, f, new PointF(0, 0), sf);
                    size = new SizeF(size.Width / MeasureDpi, size.Height / MeasureDpi);
                    if (string.IsNullOrEmpty(text)) size.Width = 0;
                    return size;
                }
        }

        /// <summary>How many characters of text fill whole lines of a box this wide and high (inches).</summary>
        public static int Fit(string text, Font font, float width, float height)
        {
            if (string.IsNullOrEmpty(text) || height <= 0) return 0;
            lock (measureBmp)
                using (var g = Graphics.FromImage(measureBmp))
                using (var f = Scaled(font, MeasureDpi))
                using (var sf = Format(TextAlignment.Left, VerticalTextAlignment.Top, false, WrapMode.WordWrap))
                {
                    int chars, lines, n = 0;
                    g.PageUnit = GraphicsUnit.Pixel;
                    if (Unwrapped(g, f, text, width))
                    {
                        // Drawn unwrapped: as many of its lines as the height holds.
                        for (int i = text.IndexOf('\n'); ; i = text.IndexOf('\n', i + 1))
                        {
                            if (g.MeasureString(text.Substring(0, i < 0 ? text.Length : i).TrimEnd('\r'), f, new PointF(0, 0), sf).Height > height * MeasureDpi) break;
                            n = i < 0 ? text.Length : i + 1;
                            if (i < 0) break;
                        }
                        return n;
                    }
                    sf.FormatFlags |= StringFormatFlags.LineLimit;
                    g.MeasureString(text, f, new SizeF(width * MeasureDpi, height * MeasureDpi), sf, out chars, out lines);
                    return chars;
                }
        }

        /// <summary>Whether Text draws the text unwrapped in a box this wide (inches): each line within 12% of it.</summary>
        private static bool Unwrapped(Graphics g, Font f, string s, float width)
        {
            using (var one = Format(TextAlignment.Left, VerticalTextAlignment.Top, false, WrapMode.NoWrap))
                return s.Split('\n').All(l => g.MeasureString(l.TrimEnd('\r'), f, new PointF(0, 0), one).Width <= width * MeasureDpi * 1.12f + 1f);
        }

        public static void Text(Graphics g, Tx t, string text, RectangleF r, Font font, Color fore, Color back, TextAlignment align, VerticalTextAlignment valign, bool vertical, WrapMode wrap, bool clip = false)
        {
            r = t.R(r);
            if (back.A != 0)
                using (var b = new SolidBrush(back)) g.FillRectangle(b, r);
            if (string.IsNullOrEmpty(text)) return;
            using (var f = Scaled(font, t.S, g.PageUnit))
            using (var b = new SolidBrush(fore))
            {
                // Glyph widths differ a little between the measuring and the drawing resolution: lines that
                // were measured to fit are not wrapped for a few percent.
                if (wrap != WrapMode.NoWrap && !vertical)
                {
                    float w = 0f;
                    foreach (var line in text.Split('\n'))
                    {
                        var l = line.TrimEnd('\r');
                        // Printer surfaces measure in their own scale: there the layout measure decides.
                        if (g.PageUnit == GraphicsUnit.Point) w = Math.Max(w, Measure(l, font, 0f).Width * t.S);
                        else using (var one = Format(align, valign, false, WrapMode.NoWrap)) w = Math.Max(w, g.MeasureString(l, f, new PointF(0, 0), one).Width);
                    }
                    if (w <= r.Width * 1.12f + 1f) wrap = WrapMode.NoWrap;
                }
                var sf = Format(align, valign, vertical, wrap);
                if (clip && !vertical)
                {
                    // Kept to the box (libgdiplus drops clip-regioned text on printer surfaces). Lines are laid at the
                    // pitch of the reports' fonts (one em) where the CJK family's taller lines would not fit: as many
                    // lines as fit at that pitch, at least the first; the rest is left out.
                    float line = g.MeasureString("あ", f, new PointF(0, 0), sf).Height, em = f.Size;
                    if (wrap == WrapMode.NoWrap)
                    {
                        var lines = text.Split('\n').Select(l => l.TrimEnd('\r')).ToList();
                        if (lines.Count * line > r.Height + 0.5f)
                        {
                            int keep = Math.Max(1, Math.Min(lines.Count, (int)Math.Floor((r.Height + 0.5f) / em)));
                            float pitch = keep > 1 ? Math.Min(line, Math.Max(em, (r.Height - line) / (keep - 1))) : line;
                            float block = pitch * (keep - 1) + line;
                            float y0 = valign == VerticalTextAlignment.Middle ? r.Y + (r.Height - block) / 2 : valign == VerticalTextAlignment.Bottom ? r.Bottom - block : r.Y;
                            sf.LineAlignment = StringAlignment.Near;
                            for (int i = 0; i < keep; i++) g.DrawString(lines[i], f, b, new RectangleF(r.X, y0 + i * pitch, r.Width, line), sf);
                            return;
                        }
                    }
                    else
                    {
                        int chars, filled;
                        sf.FormatFlags |= StringFormatFlags.LineLimit;
                        g.MeasureString(text, f, new SizeF(r.Width, Math.Max(r.Height, line) + 0.5f), sf, out chars, out filled);
                        sf.FormatFlags &= ~StringFormatFlags.LineLimit;
                        if (chars > 0 && chars < text.Length) text = text.Substring(0, chars).TrimEnd('\r', '\n');
                    }
                }
                if (!clip && wrap == WrapMode.NoWrap && !vertical && valign == VerticalTextAlignment.Top && text.Contains("\n"))
                {
                    // Lines at the pitch the layout measured (a small scale rounds each line up): none falls off the box.
                    float pitch = Measure("あ", font, 0f).Height * t.S;
                    var lines = text.Split('\n');
                    for (int i = 0; i < lines.Length; i++) g.DrawString(lines[i].TrimEnd('\r'), f, b, new RectangleF(r.X, r.Y + i * pitch, r.Width, pitch * 2), sf);
                    return;
                }
                // Not clipped: libgdiplus drops clipped text on printer surfaces; the layout rectangle bounds it.
                g.DrawString(text, f, b, r, sf);
            }
        }

        private static Pen MakePen(Color c, PenStyles style, float width, float s)
        {
            var p = new Pen(c, width <= 1f ? 0f : width / 96f * s);
            switch (style)
            {
                case PenStyles.Dash: p.DashStyle = DashStyle.Dash; break;
                case PenStyles.Dot: p.DashStyle = DashStyle.Dot; break;
                case PenStyles.DashDot: p.DashStyle = DashStyle.DashDot; break;
                case PenStyles.DashDotDot: p.DashStyle = DashStyle.DashDotDot; break;
            }
            return p;
        }

        public static void Rect(Graphics g, Tx t, RectangleF r, Color back, Color fore, PenStyles style, float width, bool ellipse)
        {
            r = t.R(r);
            if (back.A != 0)
                using (var b = new SolidBrush(back))
                    if (ellipse) g.FillEllipse(b, r); else g.FillRectangle(b, r);
            if (style == PenStyles.Transparent || fore.A == 0) return;
            using (var p = MakePen(fore, style, width, t.S))
                if (ellipse) g.DrawEllipse(p, r.X, r.Y, r.Width, r.Height); else g.DrawRectangle(p, r.X, r.Y, r.Width, r.Height);
        }

        public static void RoundRect(Graphics g, Tx t, RectangleF r0, float radius, Color back, Color fore, PenStyles style, float width)
        {
            var r = t.R(r0);
            float d = Math.Min(radius * 2 * t.S, Math.Min(r.Width, r.Height));
            if (d <= 0) { Rect(g, t, r0, back, fore, style, width, false); return; }
            using (var path = new GraphicsPath())
            {
                path.AddArc(r.X, r.Y, d, d, 180, 90);
                path.AddArc(r.Right - d, r.Y, d, d, 270, 90);
                path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90);
                path.AddArc(r.X, r.Bottom - d, d, d, 90, 90);
                path.CloseFigure();
                if (back.A != 0) using (var b = new SolidBrush(back)) g.FillPath(b, path);
                if (style != PenStyles.Transparent && fore.A != 0) using (var p = MakePen(fore, style, width, t.S)) g.DrawPath(p, path);
            }
        }

        public static void Line(Graphics g, Tx t, float x1, float y1, float x2, float y2, Color c, PenStyles style, float width)
        {
            if (style == PenStyles.Transparent || c.A == 0) return;
            using (var p = MakePen(c, style, width, t.S)) g.DrawLine(p, t.X(x1), t.Y(y1), t.X(x2), t.Y(y2));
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
