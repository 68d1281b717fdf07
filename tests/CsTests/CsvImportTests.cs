using System.Collections.Generic;
using System.IO;
using System.Text;
using FcCsvImport;
using Xunit;

namespace CsTests
{
    public class CsvImportTests
    {
        [Fact]
        public void ReadCsv_FillsModelsFromFixedColumnsAndNumbers独自項目ByColumn()
        {
            string path = Path.GetTempFileName();
            File.WriteAllText(path, "利用者,記録日,記録時刻,職員コード,脈拍,呼吸,体温\r\n" +
                                    "U001,2026/03/01,08:00,S01,72,,\"36,5\"\r\n", Encoding.GetEncoding("shift_jis"));
            var header = new List<string>();

            var models = Program.ReadCsv(path, Encoding.GetEncoding("shift_jis"), header);

            Assert.Equal(new[] { "利用者", "記録日", "記録時刻", "職員コード", "脈拍", "呼吸", "体温" }, header);
            var m = Assert.Single(models);
            Assert.Equal("U001", m.PK_利用者);
            Assert.Equal("2026/03/01 08:00", m.記録日時);
            Assert.Equal("S01", m.職員コード);
            Assert.Equal(new Dictionary<string, string> { { "01", "72" }, { "03", "36,5" } }, m.dic独自項目);
        }

        [Fact]
        public void Main_WhenTheDatabaseCannotBeRead_SaysSoInsteadOfMissingSettings()
        {
            string path = Path.GetTempFileName();
            File.WriteAllText(path, "利用者,記録日,記録時刻,職員コード\r\nU001,2026/03/01,08:00,S01\r\n", Encoding.GetEncoding("shift_jis"));
            var output = new StringWriter();
            var console = System.Console.Out;
            System.Console.SetOut(output);
            try
            {
                // Nothing listens on port 1, so every query fails.
                Assert.Equal(1, Program.Main(new[] { path, "127.0.0.1,1", "FIRSTCAREV7", "A", "B" }));
            }
            finally
            {
                System.Console.SetOut(console);
            }
            Assert.Contains("連携設定を読めませんでした。", output.ToString());
        }
    }
}
