using System.Data;
using System.IO;
using System.Text;
using FcCsvExport;
using Xunit;

namespace CsTests
{
    public class CsvExportTests
    {
        [Fact]
        public void DtToCsv_QuotesEveryField_DoublesQuotes_ExpandsFcEscapes()
        {
            var dt = new DataTable();
            dt.Columns.Add("PK_利用者");
            dt.Columns.Add("名");
            dt.Columns.Add("備考");
            dt.Rows.Add("U001", "花子 \"はな\", 2", System.DBNull.Value);
            dt.Rows.Add("U002", "1行&r_&l_2行&c_&q_", "");
            string dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
            Directory.CreateDirectory(dir);

            Assert.Equal("", CsvLib.DtToCsv("t.csv", dt, dir, "shift_jis"));

            string text = File.ReadAllText(dir + @"\" + "t.csv", Encoding.GetEncoding("shift_jis"));
            string nl = System.Environment.NewLine;
            Assert.Equal("\"PK_利用者\",\"名\",\"備考\"" + nl +
                         "\"U001\",\"花子 \"\"はな\"\", 2\",\"\"" + nl +
                         "\"U002\",\"1行\r\n2行,\"\"\",\"\"" + nl, text);
        }
    }
}
