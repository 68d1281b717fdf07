using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Net.Sockets;
using System.Text;
using DalveRia.Account;
using DalveRia.Json;
using DalveRia.Transmission;
using DalveRia.Utilities;
using Newtonsoft.Json.Linq;
using WebStandIn;
using Xunit;

namespace CsTests
{
    /// <summary>008's Post calls against the VALDERIA stand-in hosted in-process on a free port.</summary>
    [Collection("Valderia")]
    public class DalveRiaPostTests : IDisposable
    {
        private readonly WebStandInServer server;
        private readonly string data = Path.Combine(Path.GetTempPath(), "valderia-test-" + Guid.NewGuid().ToString("N"));

        public DalveRiaPostTests()
        {
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            var port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            server = new WebStandInServer(port, data);
            server.Start();
            ValderiaHttpClientFactory.BaseAddress = server.BaseUrl;
            Hold("account-C1-U1.json", new JObject
            {
                ["password"] = "pw",
                ["jigyosho_list"] = new JArray(new JObject { ["jigyosho_id"] = "J1", ["jigyosho_number"] = "1234567890", ["jigyosho_name"] = "本店" }),
            });
        }

        public void Dispose()
        {
            server.Dispose();
            Directory.Delete(data, true);
        }

        private void Hold(string entry, JToken value) => server.Store.Put("valderia", entry, Encoding.UTF8.GetBytes(value.ToString()));

        private static string Login() => new LoginPost().Authenticate(new LoginParameter { hojin_id = "C1", login_id = "U1", password = "pw" }).access_token;

        private static void SendOne(string token, string text)
        {
            var parameter = new ClaimParameter(token, "J1");
            parameter.ClaimFileEntries.Add(new ClaimFileEntry(new MemoryStream(Encoding.ASCII.GetBytes(text)), "A1.csv"));
            new ClaimPost().Send(parameter);
        }

        [Fact]
        public void SentClaim_ShowsInOfficeList_AndDownloadsBack()
        {
            var token = Login();
            SendOne(token, "1,2,3");

            var month = DateTime.Now.ToString("yyyyMM");
            var office = new ProgressPost().GetOfficeLists(new ProgressOfficeListsParameter(token, "J1") { shinsashori_nengetsu = month }).Single();
            var claim = office.valderia_map_list.Single();
            Assert.Equal(1, office.soshin_kensu_total);
            Assert.True(ClaimProgress.Parse(claim.shomeisoshin_kihon_status_code, null, claim.torikeshi_flg).IsOngoing);

            var file = new ProgressPost().DownloadClaim(new ProgressClaimDownloadParameter(token, "J1") { kokuhoseikyu_data_id = 1 });
            Assert.Equal("A1.csv", file.FileName);
            Assert.Equal("1,2,3", new StreamReader(file.ContentStream).ReadToEnd());
        }

        [Fact]
        public void Send_LogsInAgainOnceWhenTheTokenHasExpired()
        {
            var token = Login();
            Hold("token-" + token + ".json", new JObject { ["hojin_id"] = "C1", ["login_id"] = "U1", ["jigyosho_ids"] = new JArray("J1"), ["expires"] = 0 });

            SendOne(token, "x");

            Assert.Single(server.Store.List("valderia").Where(n => n.StartsWith("claimfile-")));
            // Other calls do not retry: the expired token is reported.
            var ex = Assert.Throws<ValderiaResponseException>(() => new ProgressPost().CancelClaim(new ProgressClaimCancelParameter(token, "J1") { kokuhoseikyu_data_id = 1 }));
            Assert.Equal(ValderiaResponseCode.ExpiredToken, ex.ResponseCode);
        }

        [Fact]
        public void Login_WithWrongPassword_GivesNull()
        {
            Assert.Null(new LoginPost().Authenticate(new LoginParameter { hojin_id = "C1", login_id = "U1", password = "bad" }));
        }

        [Fact]
        public void FailedReplies_AreReportedByKind()
        {
            var token = Login();
            // A JSON error reply to a download carries its response code.
            var missing = Assert.Throws<ValderiaResponseException>(() => new ProgressPost().DownloadError(new ProgressErrorDownloadParameter(token) { kokuhoseikyu_data_id = 9 }));
            Assert.Equal(ValderiaResponseCode.DownloadFailed, missing.ResponseCode);

            // A reply that is not JSON becomes an HttpRequestException with the status.
            ValderiaHttpClientFactory.BaseAddress = server.BaseUrl + "nothing/";
            var ex = Assert.Throws<HttpRequestException>(() => new LoginPost().Authenticate(new LoginParameter { hojin_id = "C1", login_id = "U1", password = "pw" }));
            Assert.Contains("Status: 404", ex.Message);
        }

        [Fact]
        public void FaultUpdate_IsListedBack()
        {
            Hold("kago-J1.json", new JArray(new JObject { ["target_table"] = 1, ["target_id"] = 7, ["tanisu"] = 30, ["kingaku"] = 300, ["status"] = 0, ["toriatsukai_nengetsu"] = "202601" }));
            var token = Login();

            new FaultPost().Update(new FaultUpdateParameter(token, "J1") { target_table = 1, target_id = 7, status = RefundStatus.Completed, comment = "済" });

            var item = new FaultPost().GetList(new FaultListParameter(token, "J1")).kago_kanri_info_list.Single();
            Assert.Equal(RefundStatus.Completed, item.status);
            Assert.Equal("済", item.comment);
            Assert.Equal(0, new FaultPost().GetUnattendedInfo(new FaultUnattendedParameter(token, "J1")).total_kensu);

            // A comment over the 255 characters the rows allow is the row's error (faults and refunds alike).
            item.comment = new string('あ', 256);
            Assert.NotEqual("", item.Error);
            Assert.NotEqual("", new HenreiKanriInfo { comment = item.comment }.Error);
        }

        [Fact]
        public void Preconditions_ThrowTheirOwnExceptions()
        {
            Assert.Throws<ArgumentNullException>(() => new RefundPost().GetList(null));
            var tooMany = new ClaimParameter("t", "J1");
            for (var i = 0; i <= ClaimParameter.MaxFileCount; i++) tooMany.ClaimFileEntries.Add(new ClaimFileEntry("f" + i + ".csv"));
            Assert.Throws<ArgumentOutOfRangeException>(() => new ClaimPost().Send(tooMany));
        }

        [Fact]
        public void AccountLookup_IsRefused_SoTheOptionStaysUnlicensed()
        {
            AccountClient.BaseAddress = server.BaseUrl;
            var ex = Assert.Throws<AccountException>(() => new AccountClient("token").GetValderiaAccount(new AccountParameter { cloudcode = "12345678" }));
            Assert.Equal(AccountResultCode.ValderiaIdErr, ex.ResultCode);
            Assert.False(ex.IsSystemFailure);
        }

        [Fact]
        public void OfficeNumber_IsReadFromPlainFiles_AndEncryptedOnesNeedTheHiddenKey()
        {
            var csv = Path.Combine(data, "A1.csv");
            File.WriteAllText(csv, "1,2,3,4,5,6,7,1234567890,9\r\n", ClaimFileUtility.FileEncoding);
            Assert.Equal("1234567890", ClaimFileUtility.GetOfficeNumber(csv));

            var dso = Path.Combine(data, "A1.dso");
            File.WriteAllBytes(dso, new byte[0]);
            Assert.Throws<FormatException>(() => ClaimFileUtility.GetOfficeNumber(dso));
        }
    }
}
