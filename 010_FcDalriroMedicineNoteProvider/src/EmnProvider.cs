/*
 * Serves as a static entry point for the medicine-note integration. Report and user operations are
 * passed to EmnLogic, and dialogs are opened from the UI forms. Member ids and the first dosage
 * date are read through the data-access classes. Two process-wide flags are held here, the rolling
 * log folder is trimmed, and the Test methods call EmnApiClient directly and wrap the result in an
 * EmnResult. The static constructor sets up log4net before any member runs, so logging from every
 * path below uses that configuration.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading.Tasks;
using System.Windows.Forms;
using FcDalriroMedicineNoteProvider.DataAccess;
using FcDalriroMedicineNoteProvider.Logic;
using FcDalriroMedicineNoteProvider.Model;
using FcDalriroMedicineNoteProvider.Response;
using FCLib;
using log4net;
using log4net.Appender;
using log4net.Config;
using log4net.Repository.Hierarchy;
using log4net.Util.PatternStringConverters;

namespace FcDalriroMedicineNoteProvider
{
    public class EmnProvider
    {
        /// <summary>
        /// Process-wide flag shared by every caller in the AppDomain; it starts false and changes
        /// only through SetAdminAccount.
        /// </summary>
        static private bool IsAdminUser { set; get; } = false;

        /// <summary>
        /// 居宅版フラグ(TRUE:居宅版)
        /// </summary>
        static private bool Is居宅版 { set; get; } = false;

        /// <summary>
        /// Runs once, before the first use of any static member. It configures log4net from the
        /// embedded resource whose name ends with the given suffix. If no such resource exists,
        /// nothing is configured and no error is raised.
        /// </summary>
        static EmnProvider()
        {
            Assembly assembly = Assembly.GetExecutingAssembly();
            string resourceName = assembly.GetManifestResourceNames().FirstOrDefault(x => x.EndsWith("FcDalriroMedicineNoteProvider.log4net.xml"));
            if (resourceName != null)
            {
                // The stream is disposed right after XmlConfigurator reads it, so the
                // configuration is taken from it in this one pass.
                using (Stream stream = assembly.GetManifestResourceStream(resourceName))
                {
                    XmlConfigurator.Configure(stream);
                }
            }
        }

        public static async Task<EmnResult> GetMedicineReports(DateTime dosageYear)
        {
            return await EmnLogic.GetMedicineReports(dosageYear);
        }

        public static async Task<EmnResult> GetMedicineReport(string riyosyaKey, DateTime dosageYear)
        {
            return await EmnLogic.GetMedicineReport(riyosyaKey, dosageYear);
        }

        public static async Task<EmnResult> AddUser(string riyosyaKey)
        {
            return await EmnLogic.AddUser(riyosyaKey);
        }

        public static async Task<EmnResult> DeleteUser(string riyosyaKey)
        {
            return await EmnLogic.DeleteUser(riyosyaKey);
        }

        /// <summary>
        /// This is the only dialog opener that is awaited, because PharmacyListForm.ShowDialogForm
        /// returns an awaitable. All three openers return OK with "OK" whatever happens in the
        /// dialog, so callers cannot learn from the result what the user did.
        /// </summary>
        public static async Task<EmnResult> ShowPharmacyListForm(string riyosyaKey)
        {
            UI.PharmacyListForm form = new UI.PharmacyListForm();

            await form.ShowDialogForm(riyosyaKey);
            return new EmnResult
            {
                Result = EmnResultCode.OK,
                Message = "OK"
            };
        }

        public static EmnResult ShowMedicineNoteListForm(string riyosyaKey)
        {
            UI.MedicineNoteListForm form = new UI.MedicineNoteListForm();

            form.ShowDialogForm(riyosyaKey);
            return new EmnResult
            {
                Result = EmnResultCode.OK,
                Message = "OK"
            };
        }

        public static EmnResult ShowPharmacyAddForm()
        {
            UI.PharmacyAddForm form = new UI.PharmacyAddForm();

            form.ShowDialogForm();
            return new EmnResult
            {
                Result = EmnResultCode.OK,
                Message = "OK"
            };
        }

        /// <summary>
        /// Returns the dosage date of the first detail entry, in the order
        /// GetMedicineNoteDetailDataList gives, formatted as yyyy/MM/dd. It returns an empty string
        /// when the user is not found, when the list is empty, or when that date equals
        /// xConst.NULL_DATE.
        /// </summary>
        public static string GetLatestDate(string fkRiyosya)
        {
            string ret = "";

            UserDataAccess userDataAccess = new UserDataAccess();
            UserData userData = userDataAccess.GetUserData(fkRiyosya);
            if (userData != null)
            {
                MedicineNoteDetailDataAccess medicineNoteDetailDataAccess = new MedicineNoteDetailDataAccess();
                List<MedicineNoteDetailData> summarys = medicineNoteDetailDataAccess.GetMedicineNoteDetailDataList(userData.UserId);
                if (0 < summarys.Count)
                {
                    // xConst.NULL_DATE marks an unset date, so such an entry gives an empty string
                    // rather than a formatted placeholder.
                    if (summarys[0].DosageDate != xConst.NULL_DATE)
                    {
                        // In a .NET custom format the "/" is replaced by the current culture's
                        // date separator, so the output depends on the thread culture.
                        ret = summarys[0].DosageDate.ToString("yyyy/MM/dd");
                    }
                }
            }
            return ret;
        }

        /// <summary>
        /// Gives the member id found through GetUserData, or an empty string when no user is found
        /// or the id is null or empty. Callers never receive null.
        /// </summary>
        public static string GetMemberId(string fkRiyosya)
        {
            string ret = "";

            UserDataAccess userDataAccess = new UserDataAccess();
            UserData userData = userDataAccess.GetUserData(fkRiyosya);
            if (userData != null && !string.IsNullOrEmpty(userData.MemberId))
            {
                return userData.MemberId;
            }
            return ret;
        }
        /// <summary>
        /// Same as GetMemberId, but the lookup goes through GetUserDataAll instead of GetUserData.
        /// </summary>
        public static string GetMemberIdAll(string fkRiyosya)
        {
            string ret = "";

            UserDataAccess userDataAccess = new UserDataAccess();
            UserData userData = userDataAccess.GetUserDataAll(fkRiyosya);
            if (userData != null && !string.IsNullOrEmpty(userData.MemberId))
            {
                return userData.MemberId;
            }
            return ret;
        }

        public static void SetAdminAccount(bool flag)
        {
            IsAdminUser = flag;
        }

        public static bool GetAdminAccount()
        {
            return IsAdminUser;
        }

        public static void Set居宅版(bool flag)
        {
            Is居宅版 = flag;
        }

        public static bool Get居宅版()
        {
            return Is居宅版;
        }

        /// <summary>
        /// Trims the log folder of the named rolling appender down to its MaxSizeRollBackups count.
        /// It returns true on success and false after logging any exception thrown inside the try.
        /// If the appender is not found, reading appender.File throws inside the try, so the method
        /// returns false.
        /// </summary>
        public static bool CleanUpDalriroLog()
        {
            ILog logger = LogManager.GetLogger("Logger_DalriroMedeicineNote");
            Logger log = logger.Logger as Logger;
            RollingFileAppender appender = log.GetAppender("RollingLogFileAppender_DalriroMedeicineNote") as RollingFileAppender;
            try
            {
                // Old logs are looked for only in the folder of the active log file. Any file
                // there whose name contains ".log" counts toward the limit, including files that
                // are not from this appender. The active log file itself is never counted or deleted.
                string logFolder = Path.GetDirectoryName(appender.File);
                string[] files = Directory.GetFiles(logFolder, "*.log*")
                    .Where(f => !string.Equals(Path.GetFullPath(f), Path.GetFullPath(appender.File), StringComparison.OrdinalIgnoreCase))
                    .ToArray();
                // Array.Sort uses the default string comparer, so files are ordered by full path
                // name. The lowest-sorted names are the ones deleted.
                Array.Sort(files);
                // A MaxSizeRollBackups of zero or less turns cleanup off. For example, with 7
                // matching files and a limit of 5, the loop runs for i = 0 and 1 and deletes the
                // first two sorted files, leaving 5.
                if ((appender.MaxSizeRollBackups > 0) && (files.Length > appender.MaxSizeRollBackups))
                {
                    for (int i = 0; i < files.Length - appender.MaxSizeRollBackups; i++)
                    {
                        // The existence check skips files that were removed after the listing was
                        // taken, so File.Delete is not called on a missing path.
                        if (File.Exists(files[i]))
                        {
                            File.Delete(files[i]);
                        }
                    }
                }
                return true;
            }
            catch (Exception ex)
            {
                // Only the failure is logged here; files deleted before the exception stay
                // deleted.
                logger.Error("Epark連携のログファイルの削除に失敗しました。" + ex.Message + ":" + ex.StackTrace);
                return false;
            }
        }

        public static void putInfoLog(string logMessage)
        {
            Util.LogUtils.putInfo(logMessage);
        }

        public static void putErrorLog(string logMessage)
        {
            Util.LogUtils.putError(logMessage);
        }

        /// <summary>
        /// Result is set to OK and Token is filled only when the API returns a non-null object.
        /// Otherwise the EmnResult keeps whatever defaults its constructor gives, and Token is left
        /// unset.
        /// </summary>
        public static async Task<EmnResult> TestGetTokenPostAsync(string email, string passwd, string clientCode)
        {
            var result = await EmnApiClient.GetTokenPostAsync(email, passwd, clientCode);
            EmnResult emnResult = new EmnResult();
            if(result != null) {
                emnResult.Result = EmnResultCode.OK;
                emnResult.Token = result.AccessToken;
            }

            return emnResult;
        }

        /// <summary>
        /// Like each Test method below, this only reports whether the API returned a non-null
        /// object. The response body is discarded, and the caller gets no data beyond the OK code.
        /// </summary>
        public static async Task<EmnResult> TestGetMedicineReportListGetAsync(string token, string userId, string yyyyy)
        {
            var result = await EmnApiClient.MedicineReportListGetAsync(token, userId, yyyyy);
            EmnResult emnResult = new EmnResult();
            if(result != null) {
                emnResult.Result = EmnResultCode.OK;
            }
            return emnResult;
        }

        public static async Task<EmnResult> TestMedicineReportDetailGetAsync(string token, int reportId)
        {
            var result = await EmnApiClient.MedicineReportDetailGetAsync(token, reportId);
            EmnResult emnResult = new EmnResult();
            if(result != null) {
                emnResult.Result = EmnResultCode.OK;
            }

            return emnResult;
        }

        /// <summary>
        /// The numeric arguments are turned into strings with ToString() before the call, because
        /// MedicineSioriGetAsync takes string parameters.
        /// </summary>
        public static async Task<EmnResult> TestMedicineSioriGetAsync(string token, int reportId, int rpNo, int medicineType, int medicineCode)
        {
            var result = await EmnApiClient.MedicineSioriGetAsync(token,reportId.ToString(),rpNo.ToString(),medicineType.ToString(),medicineCode.ToString());
            EmnResult emnResult = new EmnResult();
            if(result != null) {
                emnResult.Result = EmnResultCode.OK;
            }

            return emnResult;
        }

        public static async Task<EmnResult> TestGetMedicineReportStatusGetAsync(string token, string userId)
        {
            var result = await EmnApiClient.GetMedicineReportStatusGetAsync(token, userId);
            EmnResult emnResult = new EmnResult();
            if(result != null) {
                emnResult.Result = EmnResultCode.OK;
            }

            return emnResult;
        }

        public static async Task<EmnResult> TestApplyMedicineReportPostAsync(string token, string userId, string shopId, string patientNumber)
        {
            var result = await EmnApiClient.ApplyMedicineReportPostAsync(token, userId, shopId, patientNumber);
            EmnResult emnResult = new EmnResult();
            if(result != null) {
                emnResult.Result = EmnResultCode.OK;
            }

            return emnResult;
        }

        public static async Task<EmnResult> TestDeleteMedicineReportPostAsync(string token, string applicationId)
        {
            var result = await EmnApiClient.DeleteMedicineReportPostAsync(token, applicationId);
            EmnResult emnResult = new EmnResult();
            if(result != null) {
                emnResult.Result = EmnResultCode.OK;
            }

            return emnResult;
        }

        public static async Task<EmnResult> TestAddMyDrugStorePostAsync(string token, string userId, string shopId)
        {
            var result = await EmnApiClient.AddMyDrugStorePostAsync(token, userId, shopId);
            EmnResult emnResult = new EmnResult();
            if(result != null) {
                emnResult.Result = EmnResultCode.OK;
            }

            return emnResult;
        }

        public static async Task<EmnResult> TestRemoveMyDragStorePostAsync(string token, string userId, string shopId)
        {
            var result = await EmnApiClient.RemoveMyDrugStorePostAsync(token, userId, shopId);
            EmnResult emnResult = new EmnResult();
            if(result != null) {
                emnResult.Result = EmnResultCode.OK;
            }

            return emnResult;
        }
    }
}
