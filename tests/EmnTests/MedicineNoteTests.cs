using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using System.Resources;
using System.Text;
using System.Threading.Tasks;
using FCLib;
using FCLib.fc;
using FcDalriroMedicineNoteProvider;
using FcDalriroMedicineNoteProvider.DataAccess;
using FcDalriroMedicineNoteProvider.Logic;
using FcDalriroMedicineNoteProvider.Properties;
using Newtonsoft.Json.Linq;
using WebStandIn;
using Xunit;

// The first reads of the .config (the stand-in's provider factory) failed while another class ran beside them:
// the classes of this assembly run one at a time.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace CsTests
{
    /// <summary>
    /// 010's EmnProvider as 014 calls it, and the EmnLogic calls its pharmacy forms make, against the medicine-notebook
    /// stand-in hosted in-process on a free port and a database made from 014's schema through the SQL Server stand-in.
    /// </summary>
    public class MedicineNoteTests
    {
        private static readonly WebStandInServer server;
        private static int residents;

        static MedicineNoteTests()
        {
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            var port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            server = new WebStandInServer(port, Path.Combine(Path.GetTempPath(), "medicinenote-test-" + Guid.NewGuid().ToString("N")));
            server.Start();
            Settings.Default["BaseUri"] = server.BaseUrl;

            PropRes.SQL_DbName = "TEST_" + Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper();
            fc._AdoObj_CloseAll();
            Assert.True(mAdo.MSEE_CreateDataBase(PropRes.SQL_DbName, false));
            var schema = new ResourceManager("FirstCareV5.Resources", Assembly.Load("FirstCareV7")).GetString("CreateTable_SQL_V6_居宅版");
            Assert.True(mSchema.CreateFirstCareTables(schema));

            // The office's login as 014 keeps it; the password is left empty (a stored one is encrypted with the key
            // that stays a placeholder), and the service holds the same account.
            var office = fc.AdoObj_Upd;
            office.GetRs_Update("M_登録情報_自社", "[更新キー] Is Null");
            office.Append();
            office.SetString("EPARKお薬手帳_メールアドレス", "office@example.jp");
            office.SetString("EPARKお薬手帳_クライアントコード", "1234567");
            office.Update();
            Hold("account-office@example.jp.json", new JObject { ["password"] = "", ["client_code"] = "1234567" });
            Hold("shop-101.json", new JObject { ["name"] = "みどり薬局" });
        }

        private static void Hold(string entry, JToken value) => server.Store.Put("medicinenote", entry, Encoding.UTF8.GetBytes(value.ToString()));

        private static JObject Held(string entry) => JObject.Parse(Encoding.UTF8.GetString(server.Store.Get("medicinenote", entry)));

        /// <summary>A new resident in M_利用者_個人; returns its key.</summary>
        private static string Resident()
        {
            var key = "R" + ++residents + "-" + Guid.NewGuid().ToString("N").Substring(0, 6);
            var ado = fc.AdoObj_Upd;
            ado.GetRs_Update("M_利用者_個人", "[更新キー] Is Null");
            ado.Append();
            ado.SetString("PK_利用者", key);
            ado.SetString("姓", "山田");
            ado.SetString("名", "花子" + residents);
            ado.SetString("姓_ﾌﾘｶﾞﾅ", "ﾔﾏﾀﾞ");
            ado.SetString("名_ﾌﾘｶﾞﾅ", "ﾊﾅｺ");
            ado.SetString("性別", "女性");
            ado.SetDate("生年月日", new DateTime(1940, 4, 1));
            ado.Update();
            return key;
        }

        private static async Task<string> Member(string resident)
        {
            Assert.Equal(EmnResultCode.OK, (await EmnProvider.AddUser(resident)).Result);
            return new UserDataAccess().GetUserData(resident).UserId.ToString();
        }

        private static void Report(int id, string userId, string date, string medicineCode)
        {
            Hold("report-" + id + ".json", JObject.Parse(@"{
                'medicine_report_id': " + id + ", 'user_id': " + userId + ", 'dosage_date': '" + date + @"',
                'drugstore_name': 'みどり薬局', 'drugstore_tel': '03-0000-0000', 'drugstore_address': '東京都', 'pharmacist': '薬剤 次郎',
                'hospital_name': '青葉クリニック', 'medicine_report_memo': '', 'dosage_attentions': ['食後'], 'amount': '1200', 'amount_origin': 1,
                'medicine_comment_dosage_attention': '', 'medicine_comment_notes': '', 'user_weight': 50,
                'formula_records': [{ 'rp_no': 1, 'doctor_name': '医師 太郎', 'medical_care_department': '内科',
                    'prescription': { 'usage_name': '1日3回毎食後', 'usage_num': 7, 'usage_unit': '日分', 'usage_supplements': [], 'prescription_attentions': [] },
                    'medicines': [{ 'medicine_name': 'アムロジピン錠5mg', 'dosage_num': '1', 'dosage_unit': '錠', 'medicine_type': 2,
                                    'medicine_code': '" + medicineCode + @"', 'supplements': [], 'attentions': [], 'has_information': 1 }] }]
            }"));
        }

        [Fact]
        public async Task AddUser_RegistersTheResident_AndGetMemberIdGivesTheMemberId()
        {
            var resident = Resident();
            var userId = await Member(resident);

            var posted = Held("user-" + userId + ".json");
            Assert.Equal("やまだ", (string)posted["last_name_kana"]);
            Assert.Equal("2", (string)posted["gender"]);
            Assert.Equal("1940-04-01", (string)posted["birthday"]);
            Assert.Equal((string)posted["member_id"], EmnProvider.GetMemberId(resident));
            Assert.Equal((string)posted["member_id"], EmnProvider.GetMemberIdAll(resident));
        }

        [Fact]
        public async Task AddUser_OfAMemberAlreadyRegistered_IsNG_WithTheServiceMessage()
        {
            var resident = Resident();
            await Member(resident);

            var again = await EmnProvider.AddUser(resident);
            Assert.Equal(EmnResultCode.NG, again.Result);
            Assert.Equal(Resources.AlreadyExistErrMsg, again.Message);
        }

        [Fact]
        public async Task DeleteUser_RemovesTheMemberOnBothSides()
        {
            var resident = Resident();
            var userId = await Member(resident);

            Assert.Equal(EmnResultCode.OK, (await EmnProvider.DeleteUser(resident)).Result);
            Assert.Equal("", EmnProvider.GetMemberId(resident));
            Assert.True((bool)Held("user-" + userId + ".json")["deleted"]);
            Assert.Equal(EmnResultCode.NG, (await EmnProvider.DeleteUser(resident)).Result);
        }

        [Fact]
        public async Task GetMedicineReport_StoresTheYearsReports_AndGetLatestDateGivesTheNewest()
        {
            var resident = Resident();
            var userId = await Member(resident);
            Report(1000 + int.Parse(userId) * 10 + 1, userId, "2025-12-20", "620000001");
            Report(1000 + int.Parse(userId) * 10 + 2, userId, "2026-03-05", "620000001");
            Report(1000 + int.Parse(userId) * 10 + 3, userId, "2026-05-10", "620000002");
            var leaflet = new JObject { ["m_no"] = 1 };
            foreach (var key in new[] { "headnote", "comp_name", "name", "operation", "message", "japanese", "english", "text", "mentioned", "handle", "attention", "aftereffect", "comment", "footer" })
                leaflet[key] = "";
            leaflet["name"] = "アムロジピン錠5mg";
            leaflet["operation"] = "血圧を下げます。";
            leaflet["headnote"] = "高血圧症の薬\n1日1回";
            Hold("siori-2-620000002.json", new JObject { ["jp"] = leaflet, ["img"] = new JObject { ["image"] = "" } });

            var result = await EmnProvider.GetMedicineReport(resident, new DateTime(2026, 6, 1));

            Assert.True(result.Result == EmnResultCode.OK, result.Message);
            Assert.Equal("（2件）", result.Message);
            Assert.Equal("2026/05/10", EmnProvider.GetLatestDate(resident));
            var reportId = 1000 + int.Parse(userId) * 10 + 3;
            var siori = new MedicineSioriDataAccess().GetMedicineSioriData(reportId, 1, 2, "620000002");
            Assert.Equal("血圧を下げます。", siori.Operation);
            Assert.Equal("高血圧症の薬\r\n1日1回", siori.Header);
            Assert.Equal("アムロジピン錠5mg", new MedicineDataAccess().GetMedicineDataList(reportId, 1).Single().MedicineName);
        }

        [Fact]
        public async Task GetMedicineReports_DownloadsEveryRegisteredMember()
        {
            var first = await Member(Resident());
            var second = await Member(Resident());
            Report(5000 + int.Parse(first), first, "2024-02-01", "620000009");
            Report(6000 + int.Parse(second), second, "2024-03-01", "620000009");

            var result = await EmnProvider.GetMedicineReports(new DateTime(2024, 1, 1));

            Assert.True(result.Result == EmnResultCode.OK, result.Message);
            Assert.Equal("（2件）", result.Message);
        }

        [Fact]
        public async Task GetMedicineReport_OfAResidentNotRegistered_IsNG()
        {
            Assert.Equal(EmnResultCode.NG, (await EmnProvider.GetMedicineReport(Resident(), DateTime.Now)).Result);
        }

        [Fact]
        public async Task PharmacyRegistration_ShowsInTheStatusList_AndDeletingTheApplicationEmptiesIt()
        {
            var resident = Resident();
            var userId = await Member(resident);

            var unknown = await EmnLogic.AddMyDrugStore(userId, "999");
            Assert.Equal(EmnResultCode.NG, unknown.Result);
            Assert.Equal(Resources.InvalidPharmacyID, unknown.Message);

            Assert.Equal(EmnResultCode.OK, (await EmnLogic.AddMyDrugStore(userId, "101")).Result);
            Assert.Equal(EmnResultCode.OK, (await EmnLogic.ApplyMedicineReport(userId, "101", "P-77")).Result);
            var listed = (await EmnLogic.GetMedicineReportStatusList(resident)).ApplicationStatus.ApplicationStatusLists.Single();
            Assert.Equal("101", listed.ShopId);
            Assert.Equal("申請中", ((ApprovalStatus)listed.ApprovalStatus).MyObtainStatus());

            Assert.Equal(EmnResultCode.OK, (await EmnLogic.RemoveMyDrugStore(userId, "101")).Result);
            Assert.Equal(EmnResultCode.OK, (await EmnLogic.DeleteMedicineReport(listed.Id.ToString())).Result);
            Assert.Empty((await EmnLogic.GetMedicineReportStatusList(resident)).ApplicationStatus.ApplicationStatusLists);
        }

        [Fact]
        public async Task WrongClientCode_RefusesTheLogin_AndTheStatusListIsNull()
        {
            var resident = Resident();
            await Member(resident);
            Hold("account-office@example.jp.json", new JObject { ["password"] = "", ["client_code"] = "7654321" });
            try
            {
                Assert.Null(await EmnLogic.GetMedicineReportStatusList(resident));
                var result = await EmnProvider.DeleteUser(resident);
                Assert.Equal(EmnResultCode.NG, result.Result);
            }
            finally
            {
                Hold("account-office@example.jp.json", new JObject { ["password"] = "", ["client_code"] = "1234567" });
            }
        }
    }
}
