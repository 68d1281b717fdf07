// Stand-in for the section-report library's PDF export (GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport):
// each page is drawn with System.Drawing at 200 dpi and written as one JPEG image per PDF page.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing.Imaging;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using GrapeCity.ActiveReports.Document;

namespace GrapeCity.ActiveReports.Export.Pdf.Section
{
    public class PdfExport : Component
    {
        public bool Pagination { get; set; } = true;
        private const float Dpi = 200f;

        public void Export(SectionDocument document, string filePath) { Export(document, filePath, ""); }
        public void Export(SectionDocument document, string filePath, string pageRange)
        {
            using (var fs = new FileStream(filePath, FileMode.Create, FileAccess.Write)) Export(document, fs, pageRange);
        }
        public void Export(SectionDocument document, Stream stream) { Export(document, stream, ""); }
        /// <summary>pageRange: 1-based pages, "1,3,4" or "2-5"; empty means all.</summary>
        public void Export(SectionDocument document, Stream stream, string pageRange)
        {
            var pages = Range(pageRange, document.Pages.Count).Select(i => document.Pages[i]).ToList();
            var offsets = new List<long>();
            var w = new BinaryWriter(stream);
            long pos = 0;
            Action<string> put = s => { var b = Encoding.ASCII.GetBytes(s); w.Write(b); pos += b.Length; };
            Action<byte[]> putb = b => { w.Write(b); pos += b.Length; };
            put("%PDF-1.4\n%\u00e2\u00e3\n");
            // 1: catalog, 2: page tree, then per page: page, content, image.
            int n = pages.Count;
            Func<int, int> pageObj = i => 3 + i * 3;
            offsets.Add(pos); put("1 0 obj\n<< /Type /Catalog /Pages 2 0 R >>\nendobj\n");
            offsets.Add(pos);
            put("2 0 obj\n<< /Type /Pages /Count " + n + " /Kids [" + string.Join(" ", Enumerable.Range(0, n).Select(i => pageObj(i) + " 0 R")) + "] >>\nendobj\n");
            var ci = CultureInfo.InvariantCulture;
            var jpeg = ImageCodecInfo.GetImageEncoders().First(c => c.FormatID == ImageFormat.Jpeg.Guid);
            var ep = new EncoderParameters(1);
            ep.Param[0] = new EncoderParameter(System.Drawing.Imaging.Encoder.Quality, 90L);
            for (int i = 0; i < n; i++)
            {
                var p = pages[i];
                float wpt = p.Width * 72f, hpt = p.Height * 72f;
                byte[] img; int iw, ih;
                using (var bmp = p.ToBitmap(Dpi))
                using (var ms = new MemoryStream())
                {
                    bmp.Save(ms, jpeg, ep);
                    img = ms.ToArray(); iw = bmp.Width; ih = bmp.Height;
                }
                var content = string.Format(ci, "q {0:0.###} 0 0 {1:0.###} 0 0 cm /Im0 Do Q\n", wpt, hpt);
                offsets.Add(pos);
                put(string.Format(ci, "{0} 0 obj\n<< /Type /Page /Parent 2 0 R /MediaBox [0 0 {1:0.###} {2:0.###}] /Resources << /XObject << /Im0 {3} 0 R >> >> /Contents {4} 0 R >>\nendobj\n",
                    pageObj(i), wpt, hpt, pageObj(i) + 2, pageObj(i) + 1));
                offsets.Add(pos);
                put(pageObj(i) + 1 + " 0 obj\n<< /Length " + content.Length + " >>\nstream\n" + content + "endstream\nendobj\n");
                offsets.Add(pos);
                put(pageObj(i) + 2 + " 0 obj\n<< /Type /XObject /Subtype /Image /Width " + iw + " /Height " + ih +
                    " /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length " + img.Length + " >>\nstream\n");
                putb(img);
                put("\nendstream\nendobj\n");
            }
            long xref = pos;
            put("xref\n0 " + (offsets.Count + 1) + "\n0000000000 65535 f \n");
            foreach (var o in offsets) put(o.ToString("0000000000") + " 00000 n \n");
            put("trailer\n<< /Size " + (offsets.Count + 1) + " /Root 1 0 R >>\nstartxref\n" + xref + "\n%%EOF\n");
            w.Flush();
        }

        internal static List<int> Range(string range, int count)
        {
            var result = new List<int>();
            if (string.IsNullOrWhiteSpace(range)) return Enumerable.Range(0, count).ToList();
            foreach (var part in range.Split(','))
            {
                var t = part.Trim();
                if (t == "") continue;
                int a, b;
                var dash = t.IndexOf('-');
                if (dash > 0) { a = int.Parse(t.Substring(0, dash)); b = int.Parse(t.Substring(dash + 1)); }
                else a = b = int.Parse(t);
                for (int i = a; i <= b; i++) if (i >= 1 && i <= count) result.Add(i - 1);
            }
            return result;
        }
    }
}
