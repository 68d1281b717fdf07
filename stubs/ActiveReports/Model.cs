// Stand-in for the section-report library's layout model (GrapeCity.ActiveReports.SectionReportModel,
// .Controls, .Data): sections with their Format/BeforePrint/AfterPrint events and the controls they hold.
// Each control paints itself onto a document page at its section's place.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using GrapeCity.ActiveReports.Document.Section;

namespace GrapeCity.ActiveReports.Controls
{
    /// <summary>Corner radius of a round rectangle, in percent of the shorter side (first value = all corners).</summary>
    public struct CornersRadius
    {
        public CornersRadius(float? all) : this(all, null, null, null, null) { }
        public CornersRadius(float? all, float? topLeft) : this(all, topLeft, null, null, null) { }
        public CornersRadius(float? all, float? topLeft, float? topRight, float? bottomLeft, float? bottomRight)
        { Default = all; TopLeft = topLeft; TopRight = topRight; BottomLeft = bottomLeft; BottomRight = bottomRight; }
        public float? Default { get; set; }
        public float? TopLeft { get; set; }
        public float? TopRight { get; set; }
        public float? BottomLeft { get; set; }
        public float? BottomRight { get; set; }
        public static implicit operator CornersRadius(float all) { return new CornersRadius(all); }
    }
}

namespace GrapeCity.ActiveReports.Data
{
    public class Field
    {
        public Field(string name) { Name = name; }
        public string Name { get; }
        public object Value { get; set; }
    }
    /// <summary>Named values of the current record: data-source columns and fields the report adds.</summary>
    public class FieldCollection : IEnumerable<Field>
    {
        private readonly Dictionary<string, Field> map = new Dictionary<string, Field>(StringComparer.OrdinalIgnoreCase);
        private readonly List<Field> list = new List<Field>();
        public Field Add(string name)
        {
            Field f;
            if (!map.TryGetValue(name, out f)) { f = new Field(name); map[name] = f; list.Add(f); }
            return f;
        }
        public Field this[string name] { get { Field f; return map.TryGetValue(name, out f) ? f : Add(name); } }
        public Field this[int index] { get { return list[index]; } }
        public int Count { get { return list.Count; } }
        public bool Contains(string name) { return map.ContainsKey(name); }
        public void Clear() { map.Clear(); list.Clear(); }
        public IEnumerator<Field> GetEnumerator() { return list.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return list.GetEnumerator(); }
    }
}

namespace GrapeCity.ActiveReports.SectionReportModel
{
    public enum LineStyle { Solid, Dash, Dot, DashDot, DashDotDot, Transparent }
    public enum ShapeType { Rectangle, Ellipse, RoundRect }
    public enum SizeModes { Clip, Stretch, Zoom }
    public enum NewPage { None, Before, After, BeforeAfter }
    public enum GroupKeepTogether { None, FirstDetail, All }
    public enum RepeatStyle { None, OnPage, OnColumn, All, OnPageIncludeNoDetail }
    public enum SummaryType { None, GrandTotal, SubTotal, PageTotal, PageCount }
    public enum SummaryFunc { Sum, Avg, Count, Min, Max, Var, VarP, StdDev, StdDevP, DSum, DAvg, DCount, DVar, DVarP, DStdDev, DStdDevP }
    public enum SummaryRunning { None, Group, All }
    public enum ColumnLayout { Default }
    public enum ColumnDirection { DownAcross, AcrossDown }

    /// <summary>A control of a section; sizes and places are in inches from the section's top-left corner.</summary>
    public abstract class ARControl : Component, ISupportInitialize
    {
        public string Name { get; set; }
        public virtual float Left { get; set; }
        public virtual float Top { get; set; }
        public virtual float Width { get; set; }
        public virtual float Height { get; set; }
        public bool Visible { get; set; } = true;
        public string DataField { get; set; } = "";
        public object Tag { get; set; }
        public Border Border { get; set; } = new Border();
        public PointF Location { get { return new PointF(Left, Top); } set { Left = value.X; Top = value.Y; } }
        public SizeF Size { get { return new SizeF(Width, Height); } set { Width = value.Width; Height = value.Height; } }
        public RectangleF Bounds
        {
            get { return new RectangleF(Left, Top, Width, Height); }
            set { Left = value.X; Top = value.Y; Width = value.Width; Height = value.Height; }
        }
        internal Section Section;
        public void BeginInit() { }
        public void EndInit() { }
        public void BringToFront() { if (Section != null) { Section.Controls.Remove(this); Section.Controls.Add(this); } }
        public void SendToBack() { if (Section != null) { Section.Controls.Remove(this); Section.Controls.Insert(0, this); } }

        /// <summary>Takes the record's value of DataField.</summary>
        internal virtual void Bind(SectionReport report) { }
        /// <summary>The height the control needs (CanGrow/CanShrink); the design height by default.</summary>
        internal virtual float NeededHeight(SectionReport report) { return Height; }
        internal abstract void Paint(Page page, float x, float y, SectionReport report);

        internal void PaintBorder(Page page, float x, float y)
        {
            var r = new RectangleF(x + Left, y + Top, Width, Height);
            Side(page, Border.TopStyle, Border.TopColor, r.Left, r.Top, r.Right, r.Top);
            Side(page, Border.BottomStyle, Border.BottomColor, r.Left, r.Bottom, r.Right, r.Bottom);
            Side(page, Border.LeftStyle, Border.LeftColor, r.Left, r.Top, r.Left, r.Bottom);
            Side(page, Border.RightStyle, Border.RightColor, r.Right, r.Top, r.Right, r.Bottom);
        }
        private static void Side(Page page, BorderLineStyle s, Color c, float x1, float y1, float x2, float y2)
        {
            if (s == BorderLineStyle.None) return;
            page.PenStyle = Painter.ToPen(s);
            page.PenWidth = Painter.Weight(s);
            page.ForeColor = c;
            page.DrawLine(x1, y1, x2, y2);
        }
    }

    /// <summary>What TextBox, Label and ReportInfo share: text, font, style and alignment.</summary>
    public abstract class TextControl : ARControl
    {
        private string style = "";
        public string Style { get { return style; } set { style = value ?? ""; } }
        public string ClassName { get; set; } = "Normal";
        public virtual string Text { get; set; } = "";
        private Font font;
        public Font Font { get { return font ?? FontFromStyle(null); } set { font = value; } }
        private Color? foreColor;
        public Color ForeColor { get { return foreColor ?? CssColor("color", Color.Black); } set { foreColor = value; } }
        private Color? backColor;
        public Color BackColor { get { return backColor ?? CssColor("background-color", Color.Transparent); } set { backColor = value; } }
        private TextAlignment? alignment;
        public TextAlignment Alignment
        {
            get
            {
                if (alignment.HasValue) return alignment.Value;
                switch (Css("text-align")) { case "center": return TextAlignment.Center; case "right": return TextAlignment.Right; case "justify": return TextAlignment.Justify; default: return TextAlignment.Left; }
            }
            set { alignment = value; }
        }
        private VerticalTextAlignment? valign;
        public VerticalTextAlignment VerticalAlignment
        {
            get
            {
                if (valign.HasValue) return valign.Value;
                switch (Css("vertical-align")) { case "middle": return VerticalTextAlignment.Middle; case "bottom": return VerticalTextAlignment.Bottom; default: return VerticalTextAlignment.Top; }
            }
            set { valign = value; }
        }
        public WrapMode WrapMode { get; set; } = WrapMode.WordWrap;
        public bool MultiLine { get; set; } = true;
        public bool ShrinkToFit { get; set; }
        public float LineSpacing { get; set; }
        public float CharacterSpacing { get; set; }
        public PaddingEx Padding { get; set; }
        public string HyperLink { get; set; }
        public bool VerticalText { get; set; }
        public TextJustify TextJustify { get; set; }

        private string Css(string key)
        {
            string v;
            return GrapeCity.ActiveReports.Css.Parse(style).TryGetValue(key, out v) ? v.ToLowerInvariant() : "";
        }
        private Color CssColor(string key, Color dflt)
        {
            var v = Css(key);
            if (v == "") return dflt;
            try { return ColorTranslator.FromHtml(v); } catch (Exception) { return dflt; }
        }
        /// <summary>The font named by Style over the report's style-sheet class.</summary>
        internal Font FontFromStyle(SectionReport report)
        {
            var d = report != null ? report.StyleSheet.Resolve(string.IsNullOrEmpty(ClassName) ? "Normal" : ClassName)
                                   : new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            foreach (var kv in GrapeCity.ActiveReports.Css.Parse(style)) d[kv.Key] = kv.Value;
            string fam, size, weight, fstyle, deco;
            d.TryGetValue("font-family", out fam);
            float pt = 10f;
            if (d.TryGetValue("font-size", out size))
                float.TryParse(size.Replace("pt", "").Trim(), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out pt);
            var fs = FontStyle.Regular;
            if (d.TryGetValue("font-weight", out weight) && weight.Trim().ToLowerInvariant() == "bold") fs |= FontStyle.Bold;
            if (d.TryGetValue("font-style", out fstyle) && fstyle.Trim().ToLowerInvariant() == "italic") fs |= FontStyle.Italic;
            if (d.TryGetValue("text-decoration", out deco) && deco.ToLowerInvariant().Contains("underline")) fs |= FontStyle.Underline;
            return new Font(FontMap.Family(string.IsNullOrEmpty(fam) ? null : fam.Trim('"')), pt <= 0 ? 10f : pt, fs);
        }
        internal Font EffectiveFont(SectionReport report) { return font ?? FontFromStyle(report); }

        internal virtual string DisplayText(SectionReport report) { return Text; }

        internal RectangleF Inner(float x, float y)
        {
            var p = Padding;
            return new RectangleF(x + Left + p.Left / 72f, y + Top + p.Top / 72f, Math.Max(0, Width - (p.Left + p.Right) / 72f), Math.Max(0, Height - (p.Top + p.Bottom) / 72f));
        }

        internal float TextHeight(SectionReport report, string text = null)
        {
            var p = Padding;
            var w = Math.Max(0.01f, Width - (p.Left + p.Right) / 72f);
            // The page count stands as a mark until the run ends: it is measured as a number (the mark's control
            // characters wrapped in a narrow box, grew the page footer and lifted it over the body).
            var size = Painter.Measure((text ?? DisplayText(report) ?? "").Replace(SectionReport.PageCountMark, "0"), EffectiveFont(report), WrapMode == WrapMode.NoWrap ? 0f : w, true);
            return size.Height + (p.Top + p.Bottom) / 72f;
        }
        /// <summary>How many characters of text fill whole lines of the box at this height.</summary>
        internal int Fit(string text, float height, SectionReport report)
        {
            var p = Padding;
            return Painter.Fit(text, EffectiveFont(report), Math.Max(0.01f, Width - (p.Left + p.Right) / 72f), height - (p.Top + p.Bottom) / 72f);
        }

        internal override void Paint(Page page, float x, float y, SectionReport report)
        {
            var text = DisplayText(report) ?? "";
            var f = EffectiveFont(report);
            var r = Inner(x, y);
            if (ShrinkToFit && text.Length > 0)
            {
                float pt = f.SizeInPoints;
                while (pt > 4f && Painter.Measure(text, new Font(f.FontFamily, pt, f.Style), WrapMode == WrapMode.NoWrap ? 0f : r.Width) is SizeF s && (s.Height > r.Height + 0.001f || (WrapMode == WrapMode.NoWrap && s.Width > r.Width)))
                    pt -= 0.5f;
                f = new Font(f.FontFamily, pt, f.Style);
            }
            page.Font = f;
            page.ForeColor = ForeColor;
            page.BackColor = BackColor;
            page.TextAlignment = Alignment;
            page.VerticalTextAlignment = VerticalAlignment;
            page.VerticalText = VerticalText;
            page.WrapMode = WrapMode;
            if (BackColor.A != 0)
            {
                page.PenStyle = PenStyles.Transparent;
                page.DrawRect(new RectangleF(x + Left, y + Top, Width, Height));
                page.BackColor = Color.Transparent;
            }
            // A text box that does not grow keeps its text to its box, as the library clips it.
            page.ClipText = this is TextBox && !((TextBox)this).CanGrow;
            page.DrawText(text, r);
            page.ClipText = false;
            PaintBorder(page, x, y);
        }
    }

    public class TextBox : TextControl
    {
        public bool CanGrow { get; set; } = true;
        public bool CanShrink { get; set; }
        public object Value { get; set; }
        private string text = "";
        public override string Text { get { return text; } set { text = value ?? ""; Value = value; } }
        public string OutputFormat { get; set; }
        public bool CountNullValues { get; set; }
        public string DistinctField { get; set; } = "";
        public SummaryType SummaryType { get; set; }
        public SummaryFunc SummaryFunc { get; set; }
        public SummaryRunning SummaryRunning { get; set; }
        public string SummaryGroup { get; set; } = "";

        // Summary state kept by the run.
        internal decimal Acc; internal int AccCount; internal bool AccAny; internal decimal AccMin, AccMax;

        internal override void Bind(SectionReport report)
        {
            // A page count reads, while the report runs, the pages laid out so far (the report's code compares it in
            // its page footer); it is drawn as the total once the run knows it (DisplayText).
            if (SummaryType == SummaryType.PageCount) { Value = report.PageNumber; text = Formatted(Value); return; }
            if (string.IsNullOrEmpty(DataField) && !CountsRows) return;
            if (SummaryType != SummaryType.None) { Value = Aggregate(); text = Formatted(Value); return; }
            if (!report.Fields.Contains(DataField)) return;
            var v = report.Fields[DataField].Value;
            Value = v is DBNull ? null : v;
            text = Formatted(Value);
        }
        internal void Accumulate(object v)
        {
            if (v == null || v is DBNull) { if (CountNullValues) AccCount++; return; }
            AccCount++;
            decimal d;
            if (!decimal.TryParse(Convert.ToString(v), out d)) return;
            Acc += d;
            if (!AccAny || d < AccMin) AccMin = d;
            if (!AccAny || d > AccMax) AccMax = d;
            AccAny = true;
        }
        // A count with no field counts the rows (a running row number).
        internal bool CountsRows { get { return string.IsNullOrEmpty(DataField) && SummaryType != SummaryType.None && SummaryFunc == SummaryFunc.Count; } }
        internal void ResetSummary() { Acc = 0; AccCount = 0; AccAny = false; AccMin = AccMax = 0; }
        internal object Aggregate()
        {
            switch (SummaryFunc)
            {
                case SummaryFunc.Count: case SummaryFunc.DCount: return AccCount;
                case SummaryFunc.Min: return AccMin;
                case SummaryFunc.Max: return AccMax;
                case SummaryFunc.Avg: case SummaryFunc.DAvg: return AccCount == 0 ? 0m : Acc / AccCount;
                default: return Acc;
            }
        }
        internal string Formatted(object v)
        {
            if (v == null) return "";
            if (!string.IsNullOrEmpty(OutputFormat) && v is IFormattable) return ((IFormattable)v).ToString(OutputFormat, null);
            return Convert.ToString(v);
        }
        internal override string DisplayText(SectionReport report)
        {
            if (SummaryType == SummaryType.PageCount)
                return SummaryRunning == SummaryRunning.None ? SectionReport.PageCountMark : report.PageNumber.ToString();
            return Text;
        }
        internal override float NeededHeight(SectionReport report)
        {
            if (!CanGrow && !CanShrink) return Height;
            var h = TextHeight(report);
            if (h > Height && CanGrow) return h;
            if (h < Height && CanShrink) return h;
            return Height;
        }
    }

    public class Label : TextControl
    {
        internal override float NeededHeight(SectionReport report) { return Height; }
        /// <summary>A bound label shows the record's value in place of its design text.</summary>
        internal override void Bind(SectionReport report)
        {
            if (string.IsNullOrEmpty(DataField) || !report.Fields.Contains(DataField)) return;
            var v = report.Fields[DataField].Value;
            Text = v == null || v is DBNull ? "" : Convert.ToString(v);
        }
    }

    /// <summary>Page number / page count and similar texts: FormatString with {PageNumber} and {PageCount}.</summary>
    public class ReportInfo : TextControl
    {
        public string FormatString { get; set; } = "{PageNumber} / {PageCount}";
        public string SummaryGroup { get; set; } = "";
        public SummaryRunning SummaryRunning { get; set; }
        internal override string DisplayText(SectionReport report)
        {
            return (FormatString ?? "").Replace("{PageNumber}", report.PageNumber.ToString())
                .Replace("{PageCount}", SectionReport.PageCountMark)
                .Replace("{RunDateTime}", DateTime.Now.ToString());
        }
    }

    public class Line : ARControl
    {
        public float X1 { get; set; }
        public float Y1 { get; set; }
        public float X2 { get; set; }
        public float Y2 { get; set; }
        public Color LineColor { get; set; } = Color.Black;
        public LineStyle LineStyle { get; set; }
        public float LineWeight { get; set; } = 1f;
        public bool AnchorBottom { get; set; }
        // Left/Top/Width/Height are the box of the two points: moving the box moves both points.
        public override float Left { get { return Math.Min(X1, X2); } set { var d = value - Left; X1 += d; X2 += d; } }
        public override float Top { get { return Math.Min(Y1, Y2); } set { var d = value - Top; Y1 += d; Y2 += d; } }
        public override float Width { get { return Math.Abs(X2 - X1); } set { if (X2 >= X1) X2 = X1 + value; else X1 = X2 + value; } }
        public override float Height { get { return Math.Abs(Y2 - Y1); } set { if (Y2 >= Y1) Y2 = Y1 + value; else Y1 = Y2 + value; } }
        internal override void Paint(Page page, float x, float y, SectionReport report)
        {
            page.PenStyle = (PenStyles)(int)LineStyle;
            page.PenWidth = LineWeight;
            page.ForeColor = LineColor;
            page.DrawLine(x + X1, y + Y1, x + X2, y + Y2);
        }
    }

    public class Shape : ARControl
    {
        public Color LineColor { get; set; } = Color.Black;
        public LineStyle LineStyle { get; set; }
        public float LineWeight { get; set; } = 1f;
        public Color BackColor { get; set; } = Color.Transparent;
        public ShapeType Style { get; set; }
        public Controls.CornersRadius RoundingRadius { get; set; }
        internal override void Paint(Page page, float x, float y, SectionReport report)
        {
            var r = new RectangleF(x + Left, y + Top, Width, Height);
            page.PenStyle = (PenStyles)(int)LineStyle;
            page.PenWidth = LineWeight;
            page.ForeColor = LineColor;
            page.BackColor = BackColor;
            if (Style == ShapeType.Ellipse) page.DrawEllipse(r);
            else if (Style == ShapeType.RoundRect)
            {
                var pct = RoundingRadius.Default ?? 10f;
                var rad = Math.Min(r.Width, r.Height) * pct / 100f;
                var s = new { fore = LineColor, back = BackColor, pen = (PenStyles)(int)LineStyle, w = LineWeight };
                page.Ops.Add((g, t) => Painter.RoundRect(g, t, r, rad, s.back, s.fore, s.pen, s.w));
            }
            else page.DrawRect(r);
            page.BackColor = Color.Transparent;
            PaintBorder(page, x, y);
        }
    }

    public class Picture : ARControl
    {
        public Image Image { get; set; }
        public System.IO.Stream ImageData { get; set; }
        public SizeModes SizeMode { get; set; }
        public string HyperLink { get; set; }
        public Color BackColor { get; set; } = Color.Transparent;
        internal override void Bind(SectionReport report)
        {
            if (string.IsNullOrEmpty(DataField) || !report.Fields.Contains(DataField)) return;
            var v = report.Fields[DataField].Value;
            if (v is Image) Image = (Image)v;
            else if (v is byte[]) Image = Image.FromStream(new System.IO.MemoryStream((byte[])v));
        }
        internal override void Paint(Page page, float x, float y, SectionReport report)
        {
            var img = Image;
            if (img == null && ImageData != null) { ImageData.Position = 0; img = Image.FromStream(ImageData); }
            var r = new RectangleF(x + Left, y + Top, Width, Height);
            if (img != null)
            {
                if (SizeMode == SizeModes.Zoom && img.Width > 0 && img.Height > 0)
                {
                    float k = Math.Min(r.Width / img.Width, r.Height / img.Height);
                    var w = img.Width * k; var h = img.Height * k;
                    r = new RectangleF(r.X + (r.Width - w) / 2, r.Y + (r.Height - h) / 2, w, h);
                }
                page.DrawImage(img, r);
            }
            PaintBorder(page, x, y);
        }
    }

    /// <summary>Another report run inside a section: its sections are laid below each other in the control's box.</summary>
    public class SubReport : ARControl
    {
        public SectionReport Report { get; set; }
        public string ReportName { get; set; }
        public bool CanGrow { get; set; } = true;
        public bool CanShrink { get; set; }
        public bool CloseBorder { get; set; }
        private Page laid;
        private float laidHeight;
        internal override float NeededHeight(SectionReport report)
        {
            if (Report == null) return CanShrink ? 0f : Height;
            Report.ParentReport = report;
            laid = Report.RunAsSubReport(Width, out laidHeight);
            if (laidHeight > Height && CanGrow) return laidHeight;
            if (laidHeight < Height && CanShrink) return laidHeight;
            return Height;
        }
        internal override void Paint(Page page, float x, float y, SectionReport report)
        {
            if (Report != null && laid == null) NeededHeight(report);
            if (laid != null)
            {
                var ops = laid.Ops; float ox = x + Left, oy = y + Top;
                page.Ops.Add((g, t) => { var t2 = t.Offset(ox, oy); foreach (var op in ops) op(g, t2); });
                page.Texts.AddRange(laid.Texts);
            }
            laid = null;
            PaintBorder(page, x, y);
        }
        /// <summary>Paints the subreport's sections whose tops (in its parent section) lie in [start, end).</summary>
        internal void PaintRows(Page page, float x, float y, SectionReport report, float start, float end, bool last)
        {
            if (laid == null) NeededHeight(report);
            var ops = laid.Ops; float ox = x + Left, oy = y + Top;
            foreach (var r in Report.SubRows)
            {
                if (Top + r.Top < start - 0.0001f || Top + r.Top >= end - 0.0001f) continue;
                var row = r;
                page.Ops.Add((g, t) => { var t2 = t.Offset(ox, oy); for (int i = row.OpStart; i < row.OpEnd; i++) ops[i](g, t2); });
                page.Texts.AddRange(laid.Texts.Skip(row.TextStart).Take(row.TextEnd - row.TextStart));
            }
            if (last) laid = null;
        }
    }

    /// <summary>A vertical line from its section down (drawn within the section it sits in).</summary>
    public class CrossSectionLine : ARControl
    {
        public float Bottom { get; set; }
        public float LineWeight { get; set; } = 1f;
        public Color LineColor { get; set; } = Color.Black;
        public LineStyle LineStyle { get; set; }
        internal override void Paint(Page page, float x, float y, SectionReport report)
        {
            page.PenStyle = (PenStyles)(int)LineStyle;
            page.PenWidth = LineWeight;
            page.ForeColor = LineColor;
            var bottom = Section != null ? Section.LaidHeight : Top + Height;
            page.DrawLine(x + Left, y + Top, x + Left, y + Math.Max(Top, bottom));
        }
    }
    public class CrossSectionBox : CrossSectionLine { }

    public class PageBreak : ARControl { internal override void Paint(Page page, float x, float y, SectionReport report) { } }
    public class Barcode : TextControl { }
    public class CheckBox : TextControl { }
    public class RichTextBox : TextControl { }
    public class ChartControl : Picture { }
    public class OleObject : Picture { }
    public class CustomControl : ARControl { internal override void Paint(Page page, float x, float y, SectionReport report) { } }

    public class ControlCollection : IEnumerable<ARControl>
    {
        private readonly List<ARControl> list = new List<ARControl>();
        private readonly Section owner;
        internal ControlCollection(Section owner) { this.owner = owner; }
        public int Count { get { return list.Count; } }
        public ARControl this[int index] { get { return list[index]; } }
        public ARControl this[string name] { get { return list.Find(c => c.Name == name); } }
        public void Add(ARControl c) { c.Section = owner; list.Add(c); }
        public void Insert(int index, ARControl c) { c.Section = owner; list.Insert(index, c); }
        public void AddRange(ARControl[] cs) { foreach (var c in cs) Add(c); }
        public void Remove(ARControl c) { list.Remove(c); }
        public void Clear() { list.Clear(); }
        public bool Contains(ARControl c) { return list.Contains(c); }
        public IEnumerator<ARControl> GetEnumerator() { return list.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return list.GetEnumerator(); }
    }

    /// <summary>A band of the report. Format, BeforePrint and AfterPrint are raised each time it is laid out.</summary>
    public abstract class Section : Component
    {
        protected Section() { Controls = new ControlCollection(this); }
        public string Name { get; set; }
        public ControlCollection Controls { get; }
        public float Height { get; set; }
        public bool Visible { get; set; } = true;
        public bool CanGrow { get; set; } = true;
        public bool CanShrink { get; set; }
        public Color BackColor { get; set; } = Color.Transparent;
        public bool KeepTogether { get; set; }
        public NewPage NewPage { get; set; }
        /// <summary>Where the section is being laid on the page (inches from the paper's corner).</summary>
        public PointF CurrentLocation { get; internal set; }
        public event EventHandler Format;
        public event EventHandler BeforePrint;
        public event EventHandler AfterPrint;
        internal void OnFormat() { Format?.Invoke(this, EventArgs.Empty); }
        internal void OnBeforePrint() { BeforePrint?.Invoke(this, EventArgs.Empty); }
        internal void OnAfterPrint() { AfterPrint?.Invoke(this, EventArgs.Empty); }

        /// <summary>Height after CanGrow/CanShrink for this pass.</summary>
        internal float LaidHeight;
        internal List<ARControl> Snapshot;

        /// <summary>Binds, formats and measures one pass: controls grow and the section grows or shrinks.</summary>
        internal void Layout(SectionReport report, float designHeight, Dictionary<ARControl, float> designHeights)
        {
            Height = designHeight;
            UndoShifts();
            foreach (var c in Controls) { float h; if (designHeights.TryGetValue(c, out h)) c.Height = h; }
            foreach (var c in Controls) c.Bind(report);
            OnFormat();
            float bottom = 0f;
            // A control that grew moves the controls below its bottom down by its growth (they keep their
            // gaps); the move lasts for this pass only.
            var grown = new List<KeyValuePair<ARControl, float>>();
            foreach (var c in Controls.OrderBy(c => c.Top))
            {
                if (!c.Visible || c is CrossSectionLine) continue;
                float top = c.Top, shift = 0f;
                foreach (var g in grown)
                    if (top >= g.Key.Top - shifts[g.Key] + g.Value - 0.001f) shift = Math.Max(shift, shifts[g.Key] + g.Key.Height - g.Value);
                shifts[c] = shift;
                c.Top = top + shift;
                var h0 = c.Height;
                var need = c.NeededHeight(report);
                if (Math.Abs(need - c.Height) > 0.0001f) c.Height = need;
                if (c.Height > h0 + 0.0001f) grown.Add(new KeyValuePair<ARControl, float>(c, h0));
                bottom = Math.Max(bottom, c.Top + c.Height);
            }
            LaidHeight = Height;
            if (CanGrow && bottom > LaidHeight) LaidHeight = bottom;
            if (CanShrink && bottom < LaidHeight) LaidHeight = bottom;
        }

        internal void Paint(Page page, float x, float y, SectionReport report)
        {
            Prepare(x, y);
            if (BackColor.A != 0)
            {
                page.BackColor = BackColor; page.PenStyle = PenStyles.Transparent;
                page.DrawRect(x, y, report.PrintWidth, LaidHeight);
                page.BackColor = Color.Transparent;
            }
            foreach (var c in Controls) if (c.Visible) c.Paint(page, x, y, report);
            OnAfterPrint();
            UndoShifts();
        }

        internal void Prepare(float x, float y)
        {
            CurrentLocation = new PointF(x, y);
            OnBeforePrint();
            // BeforePrint may change control heights: the band takes in what grew.
            float bottom = 0f;
            foreach (var c in Controls) if (c.Visible && !(c is CrossSectionLine)) bottom = Math.Max(bottom, c.Top + c.Height);
            if (CanGrow && bottom > LaidHeight) LaidHeight = bottom;
        }
        internal void Finish() { OnAfterPrint(); UndoShifts(); }

        /// <summary>Paints the slice [a, b) of a section split over pages, the slice's top at y: the controls whose
        /// tops lie in it, and of each growing text box running through it the lines of its rest that fit there.</summary>
        internal void PaintSlice(Page page, float x, float y, SectionReport report, float a, float b, Dictionary<TextBox, string> rest)
        {
            foreach (var c in Controls.ToList())
            {
                var tb = c as TextBox; string t;
                if (!c.Visible || c.Top >= b - 0.0001f) continue;
                if (tb == null || !rest.TryGetValue(tb, out t)) { if (c.Top >= a - 0.0001f) c.Paint(page, x, y - a, report); continue; }
                if (tb.Top + tb.Height <= a + 0.0001f) continue;
                float top = tb.Top, h = tb.Height, t0 = Math.Max(top, a);
                int n = top + h <= b + 0.0001f ? t.Length : tb.Fit(t, b - t0 + 0.01f, report);
                string text = tb.Text; object v = tb.Value;
                tb.Top = t0; tb.Height = Math.Min(top + h, b) - t0; tb.Text = t.Substring(0, n).TrimEnd('\r', '\n');
                tb.Paint(page, x, y - a, report);
                tb.Top = top; tb.Height = h; tb.Text = text; tb.Value = v;
                rest[tb] = t.Substring(n).StartsWith("\r\n") ? t.Substring(n + 2) : t.Substring(n).StartsWith("\n") ? t.Substring(n + 1) : t.Substring(n);
            }
        }

        /// <summary>Paints the part of the section whose controls' tops lie in [start, end), the section's top at y
        /// (a section split over pages); Before/AfterPrint with the first/last part.</summary>
        internal void PaintPart(Page page, float x, float y, SectionReport report, float start, float end, bool first, bool last)
        {
            if (first) { CurrentLocation = new PointF(x, y); OnBeforePrint(); }
            foreach (var c in Controls)
            {
                if (!c.Visible) continue;
                var sr = c as SubReport;
                if (sr != null && sr.Report != null) { sr.PaintRows(page, x, y, report, start, end, last); continue; }
                if (c.Top >= start - 0.0001f && c.Top < end - 0.0001f) c.Paint(page, x, y, report);
            }
            if (last) Finish();
        }

        private readonly Dictionary<ARControl, float> shifts = new Dictionary<ARControl, float>();
        private void UndoShifts()
        {
            foreach (var kv in shifts) kv.Key.Top -= kv.Value;
            shifts.Clear();
        }

    }

    public class Detail : Section
    {
        /// <summary>Details side by side in this many columns (labels); Place fills them across, then down.</summary>
        public int ColumnCount { get; set; } = 1;
        public ColumnDirection ColumnDirection { get; set; }
        public float ColumnSpacing { get; set; }
        public bool RepeatToFill { get; set; }
    }
    public class PageHeader : Section { }
    public class PageFooter : Section { }
    public class ReportHeader : Section { }
    public class ReportFooter : Section { public bool PrintAtBottom { get; set; } }
    public class GroupHeader : Section
    {
        public string DataField { get; set; } = "";
        public GroupKeepTogether GroupKeepTogether { get; set; }
        public RepeatStyle RepeatStyle { get; set; }
        public bool UnderlayNext { get; set; }
        public ColumnLayout ColumnLayout { get; set; }
        public void AddBookmark(string label) { Bookmark = label; }
        internal string Bookmark;
        internal GroupFooter Footer;
    }
    public class GroupFooter : Section { public bool PrintAtBottom { get; set; } }

    public class SectionCollection : IEnumerable<Section>
    {
        private readonly List<Section> list = new List<Section>();
        public int Count { get { return list.Count; } }
        public Section this[int index] { get { return list[index]; } }
        public Section this[string name] { get { return list.Find(s => s.Name == name); } }
        /// <summary>A report has one section of each kind except groups: a second Detail (page header, ...)
        /// takes the place of the first, as a derived report's designer code replaces its base's.</summary>
        public void Add(Section s)
        {
            if (!(s is GroupHeader) && !(s is GroupFooter))
            {
                int i = list.FindIndex(x => x.GetType() == s.GetType());
                if (i >= 0) { list[i] = s; return; }
            }
            list.Add(s);
        }
        public void Remove(Section s) { list.Remove(s); }
        public void Clear() { list.Clear(); }
        public IEnumerator<Section> GetEnumerator() { return list.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return list.GetEnumerator(); }
    }
}
