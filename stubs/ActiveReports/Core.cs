// Stand-in for the section-report library's core types (GrapeCity.ActiveReports, DDCssLib): report settings,
// borders, paddings, style sheets and the printer settings of a document.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;

namespace DDCssLib
{
    /// <summary>A named CSS rule of a report's style sheet ("Normal" gives the default font).</summary>
    public class StyleSheetRule
    {
        public StyleSheetRule(string css, string name) : this(css, name, null) { }
        public StyleSheetRule(string css, string name, string parent) { Css = css; Name = name; Parent = parent; }
        public string Css { get; }
        public string Name { get; }
        public string Parent { get; }
    }
}

namespace GrapeCity.ActiveReports
{
    public enum BorderLineStyle { None, Solid, Dash, Dot, DashDot, DashDotDot, Double, ExtraThickSolid, ThickSolid, ThickDash, ThickDot, ThickDashDot, ThickDashDotDot, ThickDouble }

    public class Border
    {
        public BorderLineStyle TopStyle { get; set; }
        public BorderLineStyle BottomStyle { get; set; }
        public BorderLineStyle LeftStyle { get; set; }
        public BorderLineStyle RightStyle { get; set; }
        public Color TopColor { get; set; } = Color.Black;
        public Color BottomColor { get; set; } = Color.Black;
        public Color LeftColor { get; set; } = Color.Black;
        public Color RightColor { get; set; } = Color.Black;
        public bool Shadow { get; set; }
        /// <summary>Setting Style sets all four sides; reading it gives the top side's style.</summary>
        public BorderLineStyle Style
        {
            get { return TopStyle; }
            set { TopStyle = BottomStyle = LeftStyle = RightStyle = value; }
        }
    }

    /// <summary>Padding in points.</summary>
    public struct PaddingEx : IEquatable<PaddingEx>
    {
        public PaddingEx(int all) { Left = Top = Right = Bottom = all; }
        public PaddingEx(int left, int top, int right, int bottom) { Left = left; Top = top; Right = right; Bottom = bottom; }
        public int Left { get; set; }
        public int Top { get; set; }
        public int Right { get; set; }
        public int Bottom { get; set; }
        public bool Equals(PaddingEx o) { return Left == o.Left && Top == o.Top && Right == o.Right && Bottom == o.Bottom; }
        public override bool Equals(object obj) { return obj is PaddingEx && Equals((PaddingEx)obj); }
        public override int GetHashCode() { return Left ^ (Top << 8) ^ (Right << 16) ^ (Bottom << 24); }
        public static bool operator ==(PaddingEx a, PaddingEx b) { return a.Equals(b); }
        public static bool operator !=(PaddingEx a, PaddingEx b) { return !a.Equals(b); }
    }

    public class StyleSheet
    {
        private readonly List<DDCssLib.StyleSheetRule> rules = new List<DDCssLib.StyleSheetRule>();
        public void Add(DDCssLib.StyleSheetRule rule)
        {
            rules.RemoveAll(r => r.Name == rule.Name);
            rules.Add(rule);
        }
        /// <summary>The rule of that name, merged over its parent rules (later declarations win).</summary>
        internal Dictionary<string, string> Resolve(string name)
        {
            var result = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            var rule = rules.Find(r => r.Name == name);
            if (rule == null) return result;
            if (!string.IsNullOrEmpty(rule.Parent))
                foreach (var kv in Resolve(rule.Parent)) result[kv.Key] = kv.Value;
            foreach (var kv in Css.Parse(rule.Css)) result[kv.Key] = kv.Value;
            return result;
        }
    }

    public class PageSettings
    {
        public bool DefaultPaperSize { get; set; } = true;
        public float Gutter { get; set; }
        public Document.Section.Margins Margins { get; } = new Document.Section.Margins();
        public Document.Section.PageOrientation Orientation { get; set; } = Document.Section.PageOrientation.Default;
        public float PaperHeight { get; set; } = 11f;
        public float PaperWidth { get; set; } = 8.5f;
        public PaperKind PaperKind { get; set; } = PaperKind.Letter;
    }

    /// <summary>The printer a document prints on: System.Drawing's PrinterSettings.</summary>
    public class Printer
    {
        public PrinterSettings PrinterSettings { get; set; } = new PrinterSettings();
        public bool Landscape
        {
            get { return PrinterSettings.DefaultPageSettings.Landscape; }
            set { PrinterSettings.DefaultPageSettings.Landscape = value; }
        }
        private PaperKind paperKind = PaperKind.A4;
        public PaperKind PaperKind
        {
            get { return paperKind; }
            set
            {
                paperKind = value;
                try
                {
                    foreach (PaperSize ps in PrinterSettings.PaperSizes)
                        if (ps.Kind == value) { PrinterSettings.DefaultPageSettings.PaperSize = ps; break; }
                }
                catch (Exception) { /* no printer installed: the kind is kept for the page size */ }
            }
        }
    }

    /// <summary>The small CSS subset that report styles use.</summary>
    internal static class Css
    {
        public static Dictionary<string, string> Parse(string css)
        {
            var d = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            if (string.IsNullOrEmpty(css)) return d;
            foreach (var part in css.Split(';'))
            {
                int i = part.IndexOf(':');
                if (i <= 0) continue;
                d[part.Substring(0, i).Trim()] = part.Substring(i + 1).Trim().Trim('"', '\'');
            }
            return d;
        }
    }
}
