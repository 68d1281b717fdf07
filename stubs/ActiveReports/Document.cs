// Stand-in for the section-report library's document model (GrapeCity.ActiveReports.Document[.Section]):
// a document is a list of pages; a page records what is drawn on it (in inches) and replays it on any Graphics.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;

namespace GrapeCity.ActiveReports.Document.Section
{
    public enum PageOrientation { Default, Portrait, Landscape }
    public enum TextAlignment { Left, Right, Center, Justify }
    public enum VerticalTextAlignment { Top, Middle, Bottom }
    public enum WrapMode { WordWrap, NoWrap, CharWrap }
    public enum TextJustify { Auto, Distribute, DistributeAllLines }
    public enum PenStyles { Solid, Dash, Dot, DashDot, DashDotDot, Transparent }

    /// <summary>Where a page is drawn: pixels per inch and the pixel position of the page's corner.</summary>
    internal struct Tx
    {
        public Tx(float s, float x0, float y0) { S = s; X0 = x0; Y0 = y0; }
        public float S, X0, Y0;
        public float X(float inch) { return X0 + inch * S; }
        public float Y(float inch) { return Y0 + inch * S; }
        public RectangleF R(RectangleF r) { return new RectangleF(X(r.X), Y(r.Y), r.Width * S, r.Height * S); }
        public Tx Offset(float x, float y) { return new Tx(S, X(x), Y(y)); }
    }

    public class Margins
    {
        public float Top { get; set; } = 1f;
        public float Bottom { get; set; } = 1f;
        public float Left { get; set; } = 1f;
        public float Right { get; set; } = 1f;
    }

    /// <summary>A bookmark a group header set on the page it starts on.</summary>
    public class Bookmark
    {
        public Bookmark(string label) { Label = label; }
        public string Label { get; }
    }
    public class BookmarksCollection : List<Bookmark> { }

    /// <summary>One page: Draw* calls record operations in inches from the page's top-left corner,
    /// using the pen, font and colours set on the page at the time of the call.</summary>
    public class Page : IDisposable
    {
        internal readonly List<Action<Graphics, Tx>> Ops = new List<Action<Graphics, Tx>>();
        public float Width { get; set; } = 8.5f;
        public float Height { get; set; } = 11f;
        public PageOrientation Orientation { get; set; }
        public Font Font { get; set; } = new Font(FontMap.DefaultFamily, 10f);
        public Color ForeColor { get; set; } = Color.Black;
        public Color BackColor { get; set; } = Color.Transparent;
        public PenStyles PenStyle { get; set; } = PenStyles.Solid;
        public float PenWidth { get; set; } = 1f;
        public TextAlignment TextAlignment { get; set; }
        public VerticalTextAlignment VerticalTextAlignment { get; set; }
        public TextJustify TextJustify { get; set; }
        public bool VerticalText { get; set; }
        public WrapMode WrapMode { get; set; } = WrapMode.WordWrap;
        /// <summary>Text drawn next keeps to its rectangle (a text box that does not grow): the lines below it are left out.</summary>
        internal bool ClipText;
        public BookmarksCollection Bookmarks { get; } = new BookmarksCollection();
        /// <summary>Page count of the run that made the page (stands where a control shows the page count).</summary>
        internal int TotalPages;
        /// <summary>The texts drawn on the page, for the viewer's search.</summary>
        internal readonly List<string> Texts = new List<string>();

        public void DrawText(string text, float x, float y, float width, float height) { DrawText(text, new RectangleF(x, y, width, height)); }
        public void DrawText(string text, RectangleF bounds)
        {
            var s = Snapshot();
            Texts.Add(text);
            Ops.Add((g, t) => Painter.Text(g, t, text != null && text.Contains(SectionReport.PageCountMark) ? text.Replace(SectionReport.PageCountMark, TotalPages.ToString()) : text, bounds, s.font, s.fore, s.back, s.align, s.valign, s.vertical, s.wrap, s.clip));
        }
        public void DrawRect(float x, float y, float width, float height) { DrawRect(new RectangleF(x, y, width, height)); }
        public void DrawRect(RectangleF bounds)
        {
            var s = Snapshot();
            Ops.Add((g, t) => Painter.Rect(g, t, bounds, s.back, s.fore, s.pen, s.penWidth, false));
        }
        public void DrawEllipse(float x, float y, float width, float height) { DrawEllipse(new RectangleF(x, y, width, height)); }
        public void DrawEllipse(RectangleF bounds)
        {
            var s = Snapshot();
            Ops.Add((g, t) => Painter.Rect(g, t, bounds, s.back, s.fore, s.pen, s.penWidth, true));
        }
        public void DrawLine(float x1, float y1, float x2, float y2)
        {
            var s = Snapshot();
            Ops.Add((g, t) => Painter.Line(g, t, x1, y1, x2, y2, s.fore, s.pen, s.penWidth));
        }
        public void DrawLine(PointF p1, PointF p2) { DrawLine(p1.X, p1.Y, p2.X, p2.Y); }
        public void DrawImage(Image image, float x, float y, float width, float height) { DrawImage(image, new RectangleF(x, y, width, height)); }
        public void DrawImage(Image image, RectangleF bounds)
        {
            if (image == null) return;
            var copy = (Image)image.Clone();
            Ops.Add((g, t) => g.DrawImage(copy, t.R(bounds)));
        }
        /// <summary>The size of the text in inches with the page's current font (no wrapping).</summary>
        public SizeF MeasureText(string text)
        {
            return Painter.Measure(text ?? "", Font, 0f);
        }
        public Page Clone()
        {
            var p = (Page)MemberwiseClone();
            typeof(Page).GetField("Ops", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic)
                .SetValue(p, new List<Action<Graphics, Tx>>(Ops));
            return p;
        }
        public void Dispose() { }

        /// <summary>Replays the page on g (pixel unit, no transform), placed and scaled by t.</summary>
        internal void Render(Graphics g, Tx t)
        {
            foreach (var op in Ops) op(g, t);
        }

        /// <summary>The page as a bitmap at the given resolution.</summary>
        internal Bitmap ToBitmap(float dpi)
        {
            var bmp = new Bitmap(Math.Max(1, (int)Math.Ceiling(Width * dpi)), Math.Max(1, (int)Math.Ceiling(Height * dpi)));
            bmp.SetResolution(dpi, dpi);
            using (var g = Graphics.FromImage(bmp))
            {
                g.Clear(Color.White);
                g.PageUnit = GraphicsUnit.Pixel;
                g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit;
                g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
                Render(g, new Tx(dpi, 0, 0));
            }
            return bmp;
        }

        private struct State
        {
            public Font font; public Color fore, back; public PenStyles pen; public float penWidth;
            public TextAlignment align; public VerticalTextAlignment valign; public bool vertical; public WrapMode wrap; public bool clip;
        }
        /// <summary>The font as measured (FontMap): a clone loses the name the report gave it (Mono keeps no
        /// OriginalFontName), and would be drawn in another family than the one its text was measured in.</summary>
        private static Font Kept(Font f)
        {
            var r = FontMap.Resolve(f);
            return ReferenceEquals(r, f) ? (Font)f.Clone() : r;
        }
        private State Snapshot()
        {
            return new State
            {
                font = Kept(Font), fore = ForeColor, back = BackColor, pen = PenStyle, penWidth = PenWidth,
                align = TextAlignment, valign = VerticalTextAlignment, vertical = VerticalText, wrap = WrapMode, clip = ClipText
            };
        }
    }

    public class PagesCollection : IEnumerable<Page>
    {
        private readonly List<Page> list = new List<Page>();
        /// <summary>Raised when pages come or go (the viewer redraws).</summary>
        internal event Action Changed;
        public int Count { get { return list.Count; } }
        public Page this[int index] { get { return list[index]; } }
        public void Add(Page page) { list.Add(page); Changed?.Invoke(); }
        public void Insert(int index, Page page) { list.Insert(index, page); Changed?.Invoke(); }
        public void Remove(Page page) { list.Remove(page); Changed?.Invoke(); }
        public void Clear() { list.Clear(); Changed?.Invoke(); }
        public IEnumerator<Page> GetEnumerator() { return list.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return list.GetEnumerator(); }
    }
}

namespace GrapeCity.ActiveReports.Document
{
    using GrapeCity.ActiveReports.Document.Section;

    /// <summary>The pages a report run produced; prints them through System.Drawing.Printing.</summary>
    public class SectionDocument : IDisposable
    {
        public SectionDocument() { }
        public SectionDocument(string name) { Name = name; }
        public string Name { get; set; } = "";
        public PagesCollection Pages { get; } = new PagesCollection();
        public Printer Printer { get; } = new Printer();

        public bool Print() { return Print(true, true, false); }
        public bool Print(bool showPrintDialog, bool showPrintProgressDialog) { return Print(showPrintDialog, showPrintProgressDialog, false); }
        /// <summary>Prints every page on Printer.PrinterSettings (the dialog lets the user pick printer, range and copies).</summary>
        public bool Print(bool showPrintDialog, bool showPrintProgressDialog, bool usePrintingThread)
        {
            if (Pages.Count == 0) return false;
            using (var pd = new PrintDocument())
            {
                pd.DocumentName = Name ?? "";
                pd.PrinterSettings = Printer.PrinterSettings;
                pd.PrinterSettings.MinimumPage = 1;
                pd.PrinterSettings.MaximumPage = Pages.Count;
                if (showPrintDialog)
                {
                    using (var dlg = new System.Windows.Forms.PrintDialog { Document = pd, AllowSomePages = true, UseEXDialog = true })
                        if (dlg.ShowDialog() != System.Windows.Forms.DialogResult.OK) return false;
                }
                if (!showPrintProgressDialog) pd.PrintController = new StandardPrintController();
                int first = 0, last = Pages.Count - 1;
                if (pd.PrinterSettings.PrintRange == PrintRange.SomePages)
                {
                    first = Math.Max(0, pd.PrinterSettings.FromPage - 1);
                    last = Math.Min(Pages.Count - 1, pd.PrinterSettings.ToPage - 1);
                }
                int index = first;
                pd.QueryPageSettings += (s, e) =>
                {
                    e.PageSettings.Landscape = Pages[index].Width > Pages[index].Height;
                };
                pd.PrintPage += (s, e) =>
                {
                    var g = e.Graphics;
                    var state = g.Save();
                    // Drawn in points (the unit libgdiplus keeps for both text and shapes on a printer); the page's
                    // origin is the paper's corner, less the printer's hard margin.
                    g.PageUnit = GraphicsUnit.Point;
                    Pages[index].Render(g, new Tx(72f, -e.PageSettings.HardMarginX / 100f * 72f, -e.PageSettings.HardMarginY / 100f * 72f));
                    g.Restore(state);
                    index++;
                    e.HasMorePages = index <= last;
                };
                pd.Print();
            }
            return true;
        }
        public void Dispose() { }
    }
}
