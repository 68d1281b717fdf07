using System.Collections.Generic;
using Mono.Data.Sqlite;
using SqlServerStandIn;
using Xunit;

namespace CsTests
{
    /// <summary>The SQL Server stand-in orders a join by a bare name of the select list, as 014's 福祉用具 item list does.</summary>
    public class OrderByOutputNameTests
    {
        [Fact]
        public void BareOrderByName_TakesTheSelectItemOfThatName()
        {
            using (var conn = new SqliteConnection("Data Source=:memory:"))
            {
                conn.Open();
                var cmd = conn.CreateCommand();
                cmd.CommandText = "CREATE TABLE M_登録情報_福祉用具 (登録コード varchar, 商品名 varchar, 商品コード varchar, レコード更新情報 varchar);" +
                    "CREATE TABLE M_登録情報_福祉用具_厚労省 (商品コード varchar, 商品名 varchar, レコード更新情報 varchar);" +
                    "INSERT INTO M_登録情報_福祉用具 VALUES ('1', '車いすB', 'T1', '2020'), ('2', '車いすA', 'T2', '2019'), ('3', '車いすA', 'T3', '2021');" +
                    "INSERT INTO M_登録情報_福祉用具_厚労省 VALUES ('T1', 'あ', '2030'), ('T2', 'い', '2000'), ('T3', 'う', '2000');";
                cmd.ExecuteNonQuery();
                cmd.CommandText = TSqlTranslator.Translate("SELECT FM.登録コード, FM.商品名, FM.レコード更新情報 FROM M_登録情報_福祉用具 FM " +
                    "LEFT OUTER JOIN M_登録情報_福祉用具_厚労省 FK ON FM.商品コード = FK.商品コード ORDER BY 商品名, レコード更新情報 DESC ", conn);
                var codes = new List<string>();
                using (var rd = cmd.ExecuteReader())
                    while (rd.Read()) codes.Add(rd.GetString(0));
                Assert.Equal(new[] { "3", "2", "1" }, codes);
            }
        }
    }
}
