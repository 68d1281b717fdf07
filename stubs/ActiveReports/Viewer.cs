// Stand-in for the section-report library's WinForms viewer (GrapeCity.ActiveReports.Viewer.Win): a toolbar whose
// stock items keep the library's positions and types, and a panel that draws the document's pages with
// System.Drawing in single-page, multi-page or continuous view.
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using GrapeCity.ActiveReports.Document;
using GrapeCity.ActiveReports.Document.Section;

namespace GrapeCity.Viewer.Common.Model
{
    public enum ViewType { SinglePage, MultiPage, Continuous }
}
namespace GrapeCity.Viewer.Common
{
    [Flags]
    public enum PrintingSettings { None = 0, ShowPrintDialog = 1, ShowPrintProgressDialog = 2, UsePrintingThread = 4, UseStandardDialog = 8 }
}

namespace GrapeCity.ActiveReports.Viewer.Win
{
    using GrapeCity.Viewer.Common.Model;

    public class Toolbar
    {
        internal Toolbar(ToolStrip strip) { ToolStrip = strip; }
        public ToolStrip ToolStrip { get; }
    }

    public class SidebarPanel
    {
        public ContextMenu ContextMenu { get; set; }
        public bool Expanded { get; set; }
        public string Text { get; set; }
        public int Width { get; set; } = 200;
        public double Zoom { get; set; } = 0.1;
    }

    public class Sidebar
    {
        public SidebarPanel ParametersPanel { get; } = new SidebarPanel();
        public SidebarPanel SearchPanel { get; } = new SidebarPanel();
        public SidebarPanel ThumbnailsPanel { get; } = new SidebarPanel();
        public SidebarPanel TocPanel { get; } = new SidebarPanel();
        public int Width { get; set; } = 200;
        internal bool Visible { get; set; }
    }

    /// <summary>The page view: current page (1-based), zoom (1 = 100 %) and view type.</summary>
    public class ReportViewer
    {
        private readonly Viewer owner;
        internal ReportViewer(Viewer owner) { this.owner = owner; }
        private int currentPage = 1;
        public int CurrentPage
        {
            get { return currentPage; }
            set { currentPage = Math.Max(0, Math.Min(value, owner.Document.Pages.Count)); owner.Refresh2(true); }
        }
        private float zoom = 1f;
        public float Zoom { get { return zoom; } set { zoom = value <= 0 ? 1f : value; owner.Refresh2(false); } }
        private ViewType viewType = ViewType.SinglePage;
        public ViewType ViewType { get { return viewType; } set { viewType = value; owner.Refresh2(true); } }
        private int rows = 1, cols = 1;
        public int MultiplePageRows { get { return rows; } set { rows = Math.Max(1, value); owner.Refresh2(false); } }
        public int MultiplePageCols { get { return cols; } set { cols = Math.Max(1, value); owner.Refresh2(false); } }
    }

    public class Viewer : UserControl
    {
        private readonly ToolStrip strip = new ToolStrip();
        private readonly PagePanel panel;
        private SectionDocument document = new SectionDocument();
        private readonly ToolStripTextBox txtPage;
        private readonly ToolStripComboBox cboZoom;
        private const float ScreenDpi = 96f;

        public Viewer()
        {
            Toolbar = new Toolbar(strip);
            ReportViewer = new ReportViewer(this);
            panel = new PagePanel(this) { Dock = DockStyle.Fill, AutoScroll = true, BackColor = Color.DimGray };
            // Stock items, in the library's order: 2 print, 5 copy, 6 find, 8/9 zoom out/in, 10 zoom box,
            // 15 single page, 16 continuous, 17 multiple pages, 20 previous, 21 page number, 22 next.
            strip.Items.Add(Button("目次", (s, e) => Sidebar.Visible = !Sidebar.Visible));            // 0
            strip.Items.Add(new ToolStripSeparator());                                              // 1
            strip.Items.Add(Button("印刷", (s, e) => Document.Print(true, true, false), Icon(IconKind.Print)));   // 2
            strip.Items.Add(Button("ギャラリー", (s, e) => ReportViewer.ViewType = ViewType.Continuous)); // 3
            strip.Items.Add(new ToolStripSeparator());                                              // 4
            strip.Items.Add(Button("コピー", (s, e) => CopyPage()));                                // 5
            strip.Items.Add(Button("検索", (s, e) => Find()));                                       // 6
            strip.Items.Add(new ToolStripSeparator());                                              // 7
            strip.Items.Add(Button("－", (s, e) => ReportViewer.Zoom = Math.Max(0.1f, ReportViewer.Zoom - 0.25f)));  // 8
            strip.Items.Add(Button("＋", (s, e) => ReportViewer.Zoom = Math.Min(8f, ReportViewer.Zoom + 0.25f)));    // 9
            cboZoom = new ToolStripComboBox { Size = new Size(70, 23) };                       // 10
            cboZoom.Items.AddRange(new object[] { "25%", "50%", "75%", "100%", "150%", "200%", "400%" });
            cboZoom.SelectedIndexChanged += (s, e) => SetZoomText(cboZoom.Text);
            cboZoom.KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter) SetZoomText(cboZoom.Text); };
            strip.Items.Add(cboZoom);
            strip.Items.Add(new ToolStripSeparator());                                              // 11
            strip.Items.Add(Button("幅に合わせる", (s, e) => FitWidth()));                           // 12
            strip.Items.Add(Button("ページ全体", (s, e) => FitPage()));                              // 13
            strip.Items.Add(new ToolStripSeparator());                                              // 14
            strip.Items.Add(Button("単一", (s, e) => ReportViewer.ViewType = ViewType.SinglePage));  // 15
            strip.Items.Add(Button("連続", (s, e) => ReportViewer.ViewType = ViewType.Continuous));  // 16
            var multi = new ToolStripDropDownButton("複数");                                   // 17
            foreach (var rc in new[] { "1x2", "2x2", "2x3", "3x3" })
            {
                var it = new ToolStripMenuItem(rc);
                it.Click += (s, e) =>
                {
                    var p = rc.Split('x');
                    ReportViewer.MultiplePageRows = int.Parse(p[0]);
                    ReportViewer.MultiplePageCols = int.Parse(p[1]);
                    ReportViewer.ViewType = ViewType.MultiPage;
                };
                multi.DropDownItems.Add(it);
            }
            strip.Items.Add(multi);
            strip.Items.Add(new ToolStripSeparator());                                              // 18
            strip.Items.Add(Button("|◀", (s, e) => ReportViewer.CurrentPage = 1));                  // 19
            strip.Items.Add(Button("◀", (s, e) => ReportViewer.CurrentPage = Math.Max(1, ReportViewer.CurrentPage - 1)));  // 20
            txtPage = new ToolStripTextBox { Size = new Size(60, 23) };                          // 21
            txtPage.KeyDown += (s, e) =>
            {
                int n;
                if (e.KeyCode == Keys.Enter && int.TryParse(txtPage.Text.Split('/')[0].Trim(), out n)) ReportViewer.CurrentPage = n;
            };
            strip.Items.Add(txtPage);
            strip.Items.Add(Button("▶", (s, e) => ReportViewer.CurrentPage = Math.Min(Document.Pages.Count, ReportViewer.CurrentPage + 1)));  // 22
            strip.Items.Add(Button("▶|", (s, e) => ReportViewer.CurrentPage = Document.Pages.Count));  // 23
            strip.Dock = DockStyle.Top;
            txtPage.TextBox.MinimumSize = new Size(60, 0);
            cboZoom.ComboBox.MinimumSize = new Size(70, 0);
            Controls.Add(panel);
            Controls.Add(strip);
            Document = document;
        }

        public Toolbar Toolbar { get; }
        public ReportViewer ReportViewer { get; }
        public Sidebar Sidebar { get; } = new Sidebar();
        public int PreviewPages { get; set; }
        public GrapeCity.Viewer.Common.PrintingSettings PrintingSettings { get; set; }
        public int CurrentPage { get { return ReportViewer.CurrentPage; } set { ReportViewer.CurrentPage = value; } }
        public SectionDocument Document
        {
            get { return document; }
            set
            {
                if (document != null) document.Pages.Changed -= PagesChanged;
                document = value ?? new SectionDocument();
                document.Pages.Changed += PagesChanged;
                ReportViewer.CurrentPage = document.Pages.Count > 0 ? 1 : 0;
            }
        }

        private void PagesChanged()
        {
            if (ReportViewer.CurrentPage == 0 && document.Pages.Count > 0) ReportViewer.CurrentPage = 1;
            else Refresh2(false);
        }

        private static ToolStripButton Button(string text, EventHandler click, Image image = null)
        {
            var b = new ToolStripButton(text) { Image = image, DisplayStyle = ToolStripItemDisplayStyle.ImageAndText };
            b.Click += click;
            return b;
        }

        private enum IconKind { Print }
        private static Image Icon(IconKind kind)
        {
            var bmp = new Bitmap(16, 16);
            using (var g = Graphics.FromImage(bmp))
            {
                g.Clear(Color.Transparent);
                g.FillRectangle(Brushes.White, 4, 1, 8, 5);
                g.DrawRectangle(Pens.Black, 4, 1, 8, 5);
                g.FillRectangle(Brushes.Gray, 1, 6, 14, 6);
                g.DrawRectangle(Pens.Black, 1, 6, 14, 6);
                g.FillRectangle(Brushes.White, 4, 10, 8, 5);
                g.DrawRectangle(Pens.Black, 4, 10, 8, 5);
            }
            return bmp;
        }

        private void SetZoomText(string t)
        {
            float z;
            if (float.TryParse((t ?? "").Replace("%", "").Trim(), out z) && z > 0) ReportViewer.Zoom = z / 100f;
        }
        private void FitWidth()
        {
            if (Document.Pages.Count == 0) return;
            ReportViewer.Zoom = Math.Max(0.1f, (panel.ClientSize.Width - 40) / (Document.Pages[0].Width * ScreenDpi));
        }
        private void FitPage()
        {
            if (Document.Pages.Count == 0) return;
            var p = Document.Pages[0];
            ReportViewer.Zoom = Math.Max(0.1f, Math.Min((panel.ClientSize.Width - 40) / (p.Width * ScreenDpi), (panel.ClientSize.Height - 40) / (p.Height * ScreenDpi)));
        }
        private void CopyPage()
        {
            int i = ReportViewer.CurrentPage - 1;
            if (i < 0 || i >= Document.Pages.Count) return;
            using (var bmp = Document.Pages[i].ToBitmap(ScreenDpi)) Clipboard.SetImage(bmp);
        }
        private void Find()
        {
            using (var f = new Form { Text = "検索", Width = 320, Height = 110, FormBorderStyle = FormBorderStyle.FixedDialog, StartPosition = FormStartPosition.CenterParent })
            {
                var tb = new TextBox { Left = 10, Top = 10, Width = 200 };
                var ok = new Button { Text = "次を検索", Left = 220, Top = 8, DialogResult = DialogResult.OK };
                f.Controls.Add(tb); f.Controls.Add(ok); f.AcceptButton = ok;
                if (f.ShowDialog(this) != DialogResult.OK || tb.Text == "") return;
                int n = Document.Pages.Count;
                for (int k = 1; k <= n; k++)
                {
                    int i = (ReportViewer.CurrentPage - 1 + k) % n;
                    if (Document.Pages[i].Texts.Any(t => t != null && t.Contains(tb.Text))) { ReportViewer.CurrentPage = i + 1; return; }
                }
                MessageBox.Show(this, "見つかりません。");
            }
        }

        internal void Refresh2(bool scrollToCurrent)
        {
            int count = Document.Pages.Count;
            txtPage.Text = count == 0 ? "" : ReportViewer.CurrentPage + " / " + count;
            cboZoom.Text = Math.Round(ReportViewer.Zoom * 100) + "%";
            panel.Relayout(scrollToCurrent);
        }

        /// <summary>Page rectangles (in panel pixels, before scrolling) for the current view.</summary>
        internal System.Collections.Generic.List<Tuple<int, Rectangle>> Layout()
        {
            var list = new System.Collections.Generic.List<Tuple<int, Rectangle>>();
            int count = Document.Pages.Count;
            if (count == 0) return list;
            float z = ReportViewer.Zoom * ScreenDpi;
            const int gap = 16;
            int cur = Math.Max(1, ReportViewer.CurrentPage) - 1;
            switch (ReportViewer.ViewType)
            {
                case ViewType.Continuous:
                    {
                        int yy = gap;
                        for (int i = 0; i < count; i++)
                        {
                            var p = Document.Pages[i];
                            var r = new Rectangle(gap, yy, (int)(p.Width * z), (int)(p.Height * z));
                            list.Add(Tuple.Create(i, r));
                            yy = r.Bottom + gap;
                        }
                        break;
                    }
                case ViewType.MultiPage:
                    {
                        int rows = ReportViewer.MultiplePageRows, cols = ReportViewer.MultiplePageCols;
                        int avail = Math.Max(100, panel.ClientSize.Width - gap * (cols + 1));
                        var p0 = Document.Pages[cur];
                        float k = Math.Min(z, avail / (cols * p0.Width));
                        for (int r = 0; r < rows; r++)
                            for (int c = 0; c < cols; c++)
                            {
                                int i = cur + r * cols + c;
                                if (i >= count) break;
                                var p = Document.Pages[i];
                                list.Add(Tuple.Create(i, new Rectangle(gap + c * ((int)(p0.Width * k) + gap), gap + r * ((int)(p0.Height * k) + gap), (int)(p.Width * k), (int)(p.Height * k))));
                            }
                        break;
                    }
                default:
                    {
                        var p = Document.Pages[cur];
                        list.Add(Tuple.Create(cur, new Rectangle(gap, gap, (int)(p.Width * z), (int)(p.Height * z))));
                        break;
                    }
            }
            return list;
        }

        private class PagePanel : Panel
        {
            private readonly Viewer owner;
            public PagePanel(Viewer owner) { this.owner = owner; DoubleBuffered = true; ResizeRedraw = true; }
            public void Relayout(bool scrollToCurrent)
            {
                var rects = owner.Layout();
                int w = 0, h = 0;
                foreach (var t in rects) { w = Math.Max(w, t.Item2.Right + 16); h = Math.Max(h, t.Item2.Bottom + 16); }
                AutoScrollMinSize = new Size(w, h);
                if (scrollToCurrent && owner.ReportViewer.ViewType == ViewType.Continuous)
                {
                    var cur = rects.FirstOrDefault(t => t.Item1 == owner.ReportViewer.CurrentPage - 1);
                    if (cur != null) AutoScrollPosition = new Point(0, cur.Item2.Top - 16);
                }
                Invalidate();
            }
            protected override void OnPaint(PaintEventArgs e)
            {
                base.OnPaint(e);
                var g = e.Graphics;
                g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit;
                g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
                foreach (var t in owner.Layout())
                {
                    var r = t.Item2;
                    r.Offset(AutoScrollPosition);
                    if (!r.IntersectsWith(e.ClipRectangle)) continue;
                    g.FillRectangle(Brushes.White, r);
                    g.DrawRectangle(Pens.Black, r);
                    var page = owner.Document.Pages[t.Item1];
                    var st = g.Save();
                    g.SetClip(r);
                    page.Render(g, new Tx(r.Width / page.Width, r.X, r.Y));
                    g.Restore(st);
                }
            }
        }
    }
}
