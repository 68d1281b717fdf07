// Stand-in for the section-report library's SectionReport: Run() raises the report's own events
// (ReportStart, DataInitialize, FetchData, section Format/BeforePrint/AfterPrint, PageStart, PageEnd, ReportEnd)
// over its data source or FetchData, and lays its sections onto the pages of Document.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using GrapeCity.ActiveReports.Document;
using GrapeCity.ActiveReports.Document.Section;
using GrapeCity.ActiveReports.SectionReportModel;

namespace GrapeCity.ActiveReports
{
    public class SectionReport : Component, ISupportInitialize
    {
        internal const string PageCountMark = "\u0001PageCount\u0001";

        public class FetchEventArgs : EventArgs { public bool EOF { get; set; } = true; }
        public delegate void FetchEventHandler(object sender, FetchEventArgs eArgs);

        public event EventHandler ReportStart;
        public event EventHandler ReportEnd;
        public event EventHandler PageStart;
        public event EventHandler PageEnd;
        public event EventHandler DataInitialize;
        public event FetchEventHandler FetchData;

        public SectionDocument Document { get; private set; } = new SectionDocument();
        public PageSettings PageSettings { get; } = new PageSettings();
        public float PrintWidth { get; set; } = 6.5f;
        public SectionCollection Sections { get; } = new SectionCollection();
        public StyleSheet StyleSheet { get; } = new StyleSheet();
        public bool MasterReport { get; set; }
        public string ScriptLanguage { get; set; } = "C#";
        public string Name { get; set; }
        /// <summary>1-based number of the page being laid out.</summary>
        public int PageNumber { get; private set; }
        public Page CurrentPage { get; private set; }
        public object DataSource { get; set; }
        public Data.FieldCollection Fields { get; } = new Data.FieldCollection();
        public SectionReport ParentReport { get; set; }

        public static float CmToInch(float cm) { return cm / 2.54f; }

        public void BeginInit() { }
        public void EndInit() { }

        // ---- layout state of one run ----
        private float y, bodyTop, bodyBottom, left;
        private bool printedOnPage, breakPending, subMode;
        private readonly List<GroupHeader> openGroups = new List<GroupHeader>();
        private GroupHeader pendingHeader;
        // The section being printed: a page break it asks for does not repeat it above itself as an open group.
        private Section placing;
        private readonly Dictionary<Section, float> designSectionHeights = new Dictionary<Section, float>();
        private readonly Dictionary<ARControl, float> designControlHeights = new Dictionary<ARControl, float>();
        private Page subPage;

        private float PaperW { get { var w = PageSettings.PaperWidth; var h = PageSettings.PaperHeight; return PageSettings.Orientation == PageOrientation.Landscape && w < h ? h : w; } }
        private float PaperH { get { var w = PageSettings.PaperWidth; var h = PageSettings.PaperHeight; return PageSettings.Orientation == PageOrientation.Landscape && w < h ? w : h; } }

        public void Run() { Run(false); }
        public void Run(bool syncDocument)
        {
            Document.Pages.Clear();
            subMode = false;
            Execute();
            int total = Document.Pages.Count;
            foreach (var p in Document.Pages) p.TotalPages = total;
        }

        /// <summary>Runs the report as a subreport: all sections below each other on one scratch page, no page breaks.</summary>
        internal Page RunAsSubReport(float width, out float height)
        {
            subMode = true;
            subPage = new Page { Width = width, Height = 1000f };
            SubRows.Clear();
            // Code that draws on the top report's page at a section's CurrentLocation draws, while the subreport
            // runs, on the subreport's own page in its coordinates: it is placed with the subreport's rows.
            var outer = new List<SectionReport>();
            for (var r = ParentReport; r != null && r != this && !outer.Contains(r); r = r.ParentReport) outer.Add(r);
            var kept = outer.Select(r => r.CurrentPage).ToList();
            try { Execute(); }
            finally { for (int i = 0; i < outer.Count; i++) outer[i].CurrentPage = kept[i]; }
            height = y;
            subMode = false;
            return subPage;
        }

        /// <summary>The sections a subreport run laid, in order: where each starts, its height, its drawing
        /// operations and whether it asks for a new page after it (the parent breaks its page there).</summary>
        internal class SubRow { public float Top, Height; public int OpStart, OpEnd, TextStart, TextEnd; public bool BreakAfter; }
        internal readonly List<SubRow> SubRows = new List<SubRow>();

        private T Find<T>() where T : Section { return Sections.OfType<T>().FirstOrDefault(); }

        private void Execute()
        {
            PageNumber = 0;
            CurrentPage = null;
            openGroups.Clear();
            pendingHeader = null;
            breakPending = false;
            ReportStart?.Invoke(this, EventArgs.Empty);

            var rows = Rows();
            DataInitialize?.Invoke(this, EventArgs.Empty);

            designSectionHeights.Clear(); designControlHeights.Clear();
            foreach (var s in Sections)
            {
                designSectionHeights[s] = s.Height;
                foreach (var c in s.Controls) { designControlHeights[c] = c.Height; (c as TextBox)?.ResetSummary(); }
            }
            var groups = Sections.OfType<GroupHeader>().ToList();
            var footers = Sections.OfType<GroupFooter>().ToList();
            // Group footers pair with headers from the inside out.
            for (int i = 0; i < groups.Count; i++)
            {
                int fi = footers.Count - 1 - i;
                groups[i].Footer = fi >= 0 ? footers[fi] : null;
            }
            var detail = Find<Detail>();

            StartPage();
            var rh = Find<ReportHeader>();
            if (rh != null) PrintSection(rh);

            var keys = new object[groups.Count];
            bool first = true;
            int index = 0;
            IEnumerator rowEnum = rows?.GetEnumerator();
            while (true)
            {
                var e = new FetchEventArgs();
                if (rowEnum != null)
                {
                    if (!rowEnum.MoveNext()) break;
                    SetFields(rowEnum.Current);
                    e.EOF = false;
                    FetchData?.Invoke(this, e);
                    if (e.EOF) break;
                }
                else
                {
                    FetchData?.Invoke(this, e);
                    // Unbound and nothing fetching: the detail is printed once.
                    if (e.EOF && (FetchData != null || index > 0)) break;
                }
                index++;
                // The fetched record binds the detail's fields too: a group header's Format may read them.
                if (detail != null) foreach (var c in detail.Controls) c.Bind(this);

                // Group breaks: the first level whose key changed closes from the inside out and reopens.
                int changed = -1;
                for (int g = 0; g < groups.Count; g++)
                {
                    var k = string.IsNullOrEmpty(groups[g].DataField) ? null : (Fields.Contains(groups[g].DataField) ? Fields[groups[g].DataField].Value : null);
                    if (changed < 0 && (first || !Equals(Convert.ToString(k), Convert.ToString(keys[g])))) changed = g;
                    keys[g] = k;
                }
                if (changed >= 0)
                {
                    if (!first) CloseGroups(changed);
                    for (int g = changed; g < groups.Count; g++) OpenGroup(groups[g]);
                }
                first = false;

                foreach (var s in Sections)
                    foreach (var tb in s.Controls.OfType<TextBox>())
                        if (tb.SummaryType != SummaryType.None && tb.SummaryType != SummaryType.PageCount && (tb.CountsRows || !string.IsNullOrEmpty(tb.DataField) && Fields.Contains(tb.DataField)))
                            tb.Accumulate(tb.CountsRows ? 1 : Fields[tb.DataField].Value);

                if (detail != null) PrintSection(detail);
            }
            if (!first) CloseGroups(0);
            var rf = Find<ReportFooter>();
            if (rf != null) PrintSection(rf);
            EndPage();
            ReportEnd?.Invoke(this, EventArgs.Empty);
        }

        private void OpenGroup(GroupHeader gh)
        {
            openGroups.Add(gh);
            foreach (var s in Sections)
                foreach (var tb in s.Controls.OfType<TextBox>())
                    if (tb.SummaryType == SummaryType.SubTotal && (string.IsNullOrEmpty(tb.SummaryGroup) || tb.SummaryGroup == gh.Name)) tb.ResetSummary();
            if (gh.GroupKeepTogether != GroupKeepTogether.None && !subMode)
            {
                // Laid out now, printed with the first detail so both land on one page.
                Layout(gh);
                if (!gh.Visible) return;
                pendingHeader = gh;
            }
            else PrintSection(gh);
        }

        private void CloseGroups(int level)
        {
            FlushPending(0f);
            for (int g = openGroups.Count - 1; g >= level; g--)
            {
                var gh = openGroups[g];
                openGroups.RemoveAt(g);
                if (gh.Footer != null) PrintSection(gh.Footer);
            }
        }

        private void FlushPending(float nextHeight)
        {
            if (pendingHeader == null) return;
            var gh = pendingHeader;
            pendingHeader = null;
            placing = gh;
            if (breakPending) BreakPage();
            if (y + gh.LaidHeight + nextHeight > bodyBottom + 0.0001f && printedOnPage) BreakPage();
            Place(gh);
        }

        private void Layout(Section s)
        {
            float h;
            designSectionHeights.TryGetValue(s, out h);
            if (!designSectionHeights.ContainsKey(s)) h = s.Height;
            s.Layout(this, h, designControlHeights);
        }

        /// <summary>Formats a section, breaks the page where it does not fit or asks for a break, and paints it.</summary>
        private void PrintSection(Section s)
        {
            Layout(s);
            if (!s.Visible) return;
            if (pendingHeader != null && s is Detail) { FlushPending(s.LaidHeight); }
            else FlushPending(0f);
            placing = s;
            if (!subMode)
            {
                if (breakPending && !(s is GroupFooter && !printedOnPage)) BreakPage();
                breakPending = false;
                if ((s.NewPage == NewPage.Before || s.NewPage == NewPage.BeforeAfter) && printedOnPage) BreakPage();
                // A section holding subreports flows over pages from where it starts (PlaceSplit); kept together, it
                // moves whole to the next page when it fits there and asks for no breaks of its own.
                var subs = s.Controls.OfType<SubReport>().Where(c => c.Visible && c.Report != null && c.Report.SubRows.Count > 0).ToList();
                bool flows = subs.Count > 0 && (!s.KeepTogether || s.LaidHeight > bodyBottom - bodyTop || subs.Any(c => c.Report.SubRows.Any(r => r.BreakAfter)));
                if (!flows && PlaceGrown(s)) return;
                if (y + s.LaidHeight > bodyBottom + 0.0001f && printedOnPage && !flows) BreakPage();
                if (s is GroupFooter && ((GroupFooter)s).PrintAtBottom) y = Math.Max(y, bodyBottom - s.LaidHeight);
                if (s is ReportFooter && ((ReportFooter)s).PrintAtBottom) y = Math.Max(y, bodyBottom - s.LaidHeight);
            }
            else if ((s.NewPage == NewPage.Before || s.NewPage == NewPage.BeforeAfter) && SubRows.Count > 0) SubRows[SubRows.Count - 1].BreakAfter = true;
            if (!subMode && PlaceSplit(s)) return;
            Place(s);
            if (!subMode && (s.NewPage == NewPage.After || s.NewPage == NewPage.BeforeAfter)) breakPending = true;
            if (subMode && (s.NewPage == NewPage.After || s.NewPage == NewPage.BeforeAfter) && SubRows.Count > 0) SubRows[SubRows.Count - 1].BreakAfter = true;
        }

        /// <summary>A section holding subreports that do not fit below y, or whose sections ask for new pages, flows
        /// over pages: it splits between the subreports' sections; each of its other controls prints on the page
        /// its top falls on.</summary>
        private bool PlaceSplit(Section s)
        {
            var subs = s.Controls.OfType<SubReport>().Where(c => c.Visible && c.Report != null && c.Report.SubRows.Count > 0).OrderBy(c => c.Top).ToList();
            if (subs.Count == 0) return false;
            if (!(y + s.LaidHeight > bodyBottom + 0.0001f) && !subs.Any(c => c.Report.SubRows.Any(r => r.BreakAfter))) return false;
            // Split points in the section's own coordinates, each with the section's origin on its page.
            var starts = new List<float> { 0f };
            var origins = new List<float> { y };
            float origin = y, segStart = 0f;
            for (int i = 0; i < subs.Count; i++)
            {
                var rows = subs[i].Report.SubRows;
                for (int j = 0; j < rows.Count; j++)
                {
                    float top = subs[i].Top + rows[j].Top, bottom = top + rows[j].Height;
                    if (origin + bottom > bodyBottom + 0.0001f && top > segStart + 0.0001f)
                    {
                        segStart = top; origin = bodyTopAfterBreak() - top;
                        starts.Add(segStart); origins.Add(origin);
                    }
                    bool lastRow = i == subs.Count - 1 && j == rows.Count - 1;
                    if (rows[j].BreakAfter && !lastRow)
                    {
                        segStart = bottom; origin = bodyTopAfterBreak() - bottom;
                        starts.Add(segStart); origins.Add(origin);
                    }
                }
            }
            for (int k = 0; k < starts.Count; k++)
            {
                if (k > 0) BreakPage();
                float o = k == 0 ? origins[0] : y - starts[k];
                float end = k + 1 < starts.Count ? starts[k + 1] : float.MaxValue;
                s.PaintPart(CurrentPage, left, o, this, k == 0 ? float.MinValue : starts[k], end, k == 0, k == starts.Count - 1);
                if (k == starts.Count - 1) y = o + s.LaidHeight;
            }
            printedOnPage = true;
            if (s.NewPage == NewPage.After || s.NewPage == NewPage.BeforeAfter) breakPending = true;
            return true;
        }

        /// <summary>A section that grew and does not fit below y (not kept together) is split at a line of its growing
        /// text boxes: each page takes what fits above its footer, the rest goes on the next page.</summary>
        private bool PlaceGrown(Section s)
        {
            if (s.KeepTogether || !s.CanGrow || s.LaidHeight <= s.Height + 0.0001f || y + s.LaidHeight <= bodyBottom + 0.0001f) return false;
            s.Prepare(left, y);
            var rest = s.Controls.OfType<TextBox>().Where(c => c.Visible && c.CanGrow && !c.VerticalText).ToDictionary(c => c, c => c.Text);
            for (float from = 0f; ; )
            {
                float end = from + bodyBottom - y, cut = end;
                if (s.LaidHeight <= end + 0.0001f) { s.PaintSlice(CurrentPage, left, y, this, from, float.MaxValue, rest); y += s.LaidHeight - from; break; }
                // The cut lies under the last whole line of each text running through the page's end.
                foreach (var kv in rest.Where(kv => kv.Key.Top < end && kv.Key.Top + kv.Key.Height > end))
                {
                    float t0 = Math.Max(kv.Key.Top, from);
                    int n = kv.Key.Fit(kv.Value, end - t0, this);
                    if (n < kv.Value.Length) cut = Math.Min(cut, n == 0 ? t0 : t0 + kv.Key.TextHeight(this, kv.Value.Substring(0, n).TrimEnd('\r', '\n')));
                }
                if (cut <= from + 0.0001f && printedOnPage) { BreakPage(); continue; }
                if (cut <= from + 0.0001f) cut = end;
                s.PaintSlice(CurrentPage, left, y, this, from, cut, rest);
                printedOnPage = true;
                // Nothing starts below the cut and no text runs on (only its controls' bottoms overhang the page's end
                // by a hair): the section ends on this page, with no page of its own for the overhang.
                if (!s.Controls.Any(c => c.Visible && c.Top >= cut - 0.0001f) && rest.All(kv => kv.Value.Length == 0 || kv.Key.Top + kv.Key.Height <= cut + 0.0001f))
                { y += s.LaidHeight - from; break; }
                BreakPage();
                from = cut;
            }
            s.Finish();
            printedOnPage = true;
            if (s.NewPage == NewPage.After || s.NewPage == NewPage.BeforeAfter) breakPending = true;
            return true;
        }

        /// <summary>Where the body of the next page starts (margin and page header).</summary>
        private float bodyTopAfterBreak()
        {
            var ph = Find<PageHeader>();
            return PageSettings.Margins.Top + (ph != null && ph.Visible ? ph.Height : 0f);
        }

        private void Place(Section s)
        {
            var page = subMode ? subPage : CurrentPage;
            var d = s as Detail;
            if (d == null || d.ColumnCount <= 1 || column == 0 || y != columnY) column = 0;
            float x = left;
            if (d != null && d.ColumnCount > 1)
            {
                // Multi-column details (label sheets): across the row, then down; the row's height is the detail's.
                x += column * ((PrintWidth - d.ColumnSpacing * (d.ColumnCount - 1)) / d.ColumnCount + d.ColumnSpacing);
                if (column > 0) y = columnY - s.LaidHeight;
            }
            if (subMode) SubRows.Add(new SubRow { Top = y, Height = s.LaidHeight, OpStart = page.Ops.Count, TextStart = page.Texts.Count });
            if (page != null)
            {
                s.Paint(page, x, y, this);
                var gh = s as GroupHeader;
                if (gh != null && !string.IsNullOrEmpty(gh.Bookmark)) page.Bookmarks.Add(new Bookmark(gh.Bookmark));
            }
            if (subMode) { SubRows[SubRows.Count - 1].OpEnd = page.Ops.Count; SubRows[SubRows.Count - 1].TextEnd = page.Texts.Count; }
            y += s.LaidHeight;
            if (d != null && d.ColumnCount > 1) { column = (column + 1) % d.ColumnCount; columnY = y; }
            // A section that takes no room (a group header of height 0) leaves the page empty: a detail that asks for
            // a new page (NewPage.Before) after it starts on this page instead of leaving it blank.
            if (s.LaidHeight > 0) printedOnPage = true;
        }
        private int column;
        private float columnY;

        private void StartPage()
        {
            if (subMode)
            {
                y = 0; left = 0; bodyBottom = float.MaxValue; CurrentPage = subPage;
                var seen = new HashSet<SectionReport>();
                for (var r = ParentReport; r != null && r != this && seen.Add(r); r = r.ParentReport) r.CurrentPage = subPage;
                return;
            }
            PageNumber++;
            Page page;
            // Pages the report made itself (ReportStart) are used in order before new ones are added.
            if (Document.Pages.Count >= PageNumber) page = Document.Pages[PageNumber - 1];
            else
            {
                page = new Page { Width = PaperW, Height = PaperH, Orientation = PageSettings.Orientation };
                Document.Pages.Add(page);
            }
            CurrentPage = page;
            left = PageSettings.Margins.Left + PageSettings.Gutter;
            y = PageSettings.Margins.Top;
            var pf = Find<PageFooter>();
            float footer = pf != null && pf.Visible ? pf.Height : 0f;
            bodyBottom = PaperH - PageSettings.Margins.Bottom - footer;
            PageStart?.Invoke(this, EventArgs.Empty);
            var ph = Find<PageHeader>();
            if (ph != null) { Layout(ph); if (ph.Visible) { ph.Paint(CurrentPage, left, y, this); y += ph.LaidHeight; } }
            // Open groups that repeat on every page print their header again.
            foreach (var gh in openGroups)
                if (gh.RepeatStyle == RepeatStyle.OnPage || gh.RepeatStyle == RepeatStyle.All || gh.RepeatStyle == RepeatStyle.OnPageIncludeNoDetail)
                    if (gh != pendingHeader && gh != placing) { Layout(gh); if (gh.Visible) { gh.Paint(CurrentPage, left, y, this); y += gh.LaidHeight; } }
            bodyTop = y;
            printedOnPage = false;
        }

        private void EndPage()
        {
            if (subMode || CurrentPage == null) return;
            var pf = Find<PageFooter>();
            if (pf != null)
            {
                Layout(pf);
                if (pf.Visible) pf.Paint(CurrentPage, left, PaperH - PageSettings.Margins.Bottom - pf.LaidHeight, this);
            }
            PageEnd?.Invoke(this, EventArgs.Empty);
        }

        private void BreakPage()
        {
            if (subMode) return;
            EndPage();
            StartPage();
            breakPending = false;
        }

        // ---- data ----
        private IEnumerable Rows()
        {
            var ds = DataSource;
            if (ds == null) return null;
            if (ds is DataSet) ds = ((DataSet)ds).Tables[0];
            if (ds is DataTable) return ((DataTable)ds).Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted).ToList();
            if (ds is DataView) return ((DataView)ds).Cast<DataRowView>().Select(v => v.Row).ToList();
            if (ds is IDataReader)
            {
                var list = new List<Dictionary<string, object>>();
                var rd = (IDataReader)ds;
                while (rd.Read())
                {
                    var d = new Dictionary<string, object>();
                    for (int i = 0; i < rd.FieldCount; i++) d[rd.GetName(i)] = rd.GetValue(i);
                    list.Add(d);
                }
                return list;
            }
            if (ds is IEnumerable) return ((IEnumerable)ds).Cast<object>().ToList();
            return new[] { ds };
        }

        private void SetFields(object row)
        {
            if (row is DataRow)
            {
                var r = (DataRow)row;
                foreach (DataColumn c in r.Table.Columns) Fields.Add(c.ColumnName).Value = r[c];
            }
            else if (row is IDictionary<string, object>)
            {
                foreach (var kv in (IDictionary<string, object>)row) Fields.Add(kv.Key).Value = kv.Value;
            }
            else if (row != null)
            {
                foreach (var p in row.GetType().GetProperties())
                    if (p.GetIndexParameters().Length == 0)
                    {
                        // A property that fails to read (one the report binds to no control) leaves its field empty.
                        object v;
                        try { v = p.GetValue(row, null); } catch (System.Reflection.TargetInvocationException) { v = null; }
                        Fields.Add(p.Name).Value = v;
                    }
                foreach (var f in row.GetType().GetFields()) Fields.Add(f.Name).Value = f.GetValue(row);
            }
        }

        /// <summary>Reads a layout file (sections and their labels, text boxes, lines and shapes; sizes in twips).</summary>
        public void LoadLayout(System.Xml.XmlReader reader)
        {
            var doc = System.Xml.Linq.XDocument.Load(reader);
            Func<System.Xml.Linq.XElement, string, float> tw = (e, n) => { var a = e.Attribute(n); float v; return a != null && float.TryParse(a.Value, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out v) ? v / 1440f : 0f; };
            Func<System.Xml.Linq.XElement, string, string> at = (e, n) => e.Attribute(n)?.Value;
            var root = doc.Root;
            var pw = root.Descendants().FirstOrDefault(e => e.Name.LocalName == "Layout" || e.Name.LocalName == "ActiveReportsLayout") ?? root;
            if (pw.Attribute("PrintWidth") != null) PrintWidth = tw(pw, "PrintWidth");
            Sections.Clear();
            foreach (var se in root.Descendants().Where(e => e.Name.LocalName == "Section"))
            {
                Section s;
                switch (at(se, "Type"))
                {
                    case "PageHeader": s = new PageHeader(); break;
                    case "PageFooter": s = new PageFooter(); break;
                    case "ReportHeader": s = new ReportHeader(); break;
                    case "ReportFooter": s = new ReportFooter(); break;
                    case "GroupHeader": s = new GroupHeader { DataField = at(se, "DataField") ?? "" }; break;
                    case "GroupFooter": s = new GroupFooter(); break;
                    default: s = new Detail(); break;
                }
                s.Name = at(se, "Name");
                s.Height = tw(se, "Height");
                foreach (var ce in se.Descendants().Where(e => e.Name.LocalName == "Control"))
                {
                    ARControl c;
                    switch (at(ce, "Type"))
                    {
                        case "AR.Label": c = new Label { Text = at(ce, "Caption") ?? at(ce, "Text") ?? "" }; break;
                        case "AR.Line": c = new Line { X1 = tw(ce, "X1"), Y1 = tw(ce, "Y1"), X2 = tw(ce, "X2"), Y2 = tw(ce, "Y2") }; break;
                        case "AR.Shape": c = new Shape(); break;
                        default: c = new TextBox { Text = at(ce, "Text") ?? "" }; break;
                    }
                    if (!(c is Line)) { c.Left = tw(ce, "Left"); c.Top = tw(ce, "Top"); c.Width = tw(ce, "Width"); c.Height = tw(ce, "Height"); }
                    c.Name = at(ce, "Name");
                    c.DataField = at(ce, "DataField") ?? "";
                    if (c is TextControl && at(ce, "Style") != null) ((TextControl)c).Style = at(ce, "Style");
                    s.Controls.Add(c);
                }
                Sections.Add(s);
            }
        }
    }
}
