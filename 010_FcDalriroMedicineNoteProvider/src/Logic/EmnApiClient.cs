/*
 * Wraps the DALRIRO HTTP endpoints as static async methods that share one HttpClient configured
 * from application settings. Each method builds either a form-encoded POST body or a URL query
 * string and sends it to a relative path taken from Settings. It then logs a request summary with
 * the raw reply through LogUtils and deserializes the reply with ParseBody into that method's
 * response type. A switch on the numeric status code then overwrites ErrorMessage with a localized
 * resource string, and some methods refine that choice with an error code read from a second parse
 * of the same body as ApiResponse. HttpClient does not throw on error statuses, so callers tell
 * outcomes apart by reading ErrorMessage on the returned object.
 */
using FcDalriroMedicineNoteProvider.Model;
using FcDalriroMedicineNoteProvider.Properties;
using FcDalriroMedicineNoteProvider.Response;
using FcDalriroMedicineNoteProvider.Util;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Net.Http;
using System.Threading.Tasks;
using System.Web;

namespace FcDalriroMedicineNoteProvider.Logic
{
    /// <summary>
    /// Stateless apart from the shared client, so every method can be called concurrently; each
    /// call builds its own content, path and result.
    /// </summary>
    class EmnApiClient
    {
        /// <summary>
        /// One client for the process lifetime, created by the static constructor. BaseAddress and
        /// Timeout apply to every request every method sends.
        /// </summary>
        static HttpClient httpClient;

        /// <summary>
        /// Runs once, before the first method call. A bad BaseUri or Timeout setting surfaces here
        /// as a TypeInitializationException on first use.
        /// </summary>
        static EmnApiClient()
        {
            httpClient = new HttpClient();
            // BaseUri must be an absolute URI or the Uri constructor throws. Every Api* path
            // setting is resolved relative to it.
            httpClient.BaseAddress = new Uri(Settings.Default.BaseUri);
            // The setting is in milliseconds, so a value of 30000 gives each request 30 seconds. A
            // timed-out request surfaces to the caller as a TaskCanceledException, not as a
            // response.
            httpClient.Timeout = TimeSpan.FromMilliseconds(Settings.Default.Timeout);
            // No Accept header is sent by default, and no method adds one.
            httpClient.DefaultRequestHeaders.Accept.Clear();
        }

        /// <summary>
        /// Shared deserializer for every response type. Only a 500 status is treated leniently,
        /// because the caller's 500 branch must have an object on which to set ErrorMessage.
        /// </summary>
        private static T ParseBody<T>(string body, HttpResponseMessage response) where T : class
        {
            // For every status except 500, the body is deserialized directly. A JsonException from
            // a non-JSON body propagates out of the calling method, and an empty body yields null.
            if ((int)response.StatusCode != 500)
                return JsonConvert.DeserializeObject<T>(body);
            try
            {
                // A 500 body may be HTML, empty or "null". A successful parse returns the object
                // as is, and the other two cases fall through to the fallback below.
                var parsed = JsonConvert.DeserializeObject<T>(body);
                if (parsed != null)
                    return parsed;
            }
            catch (JsonException)
            {
            }
            // Deserializing "{}" builds a fresh T with every property at its default, so a 500
            // reply still returns an object with ErrorMessage set by the caller.
            return JsonConvert.DeserializeObject<T>("{}");
        }

        /// <summary>
        /// Getトークンをpostします。
        /// </summary>
        public static async Task<TokenResponse> GetTokenPostAsync(string email, string password, string clientCode)
        {
            TokenResponse result = null;

            // Field names are the server's form keys. Dictionary.Add throws on a duplicate key, so
            // each key may appear only once.
            var formParts = new Dictionary<string, string>();
            formParts.Add("email", email);
            formParts.Add("password", password);
            formParts.Add("client_code", clientCode);
            var content = new FormUrlEncodedContent(formParts);
            var path = Settings.Default.ApiToken;

            // This string only feeds the log entry. The credentials actually sent are in content,
            // not in this value.
            var request = StringUtils.getRequestToken(email, password, clientCode);

            // Transport failures such as DNS errors throw HttpRequestException to the caller. Any
            // HTTP status, including 4xx and 5xx, returns normally.
            var response = await httpClient.PostAsync(path, content);

            // The reply is logged before any parsing, so even a body that later fails to
            // deserialize is still written to the log.
            string result_str = await response.Content.ReadAsStringAsync();
            LogUtils.putRequestResponse(path, request, response, result_str);

            // ParseBody returns null for an empty body unless the status is 500, and the switch
            // below then dereferences result, so such a response ends in a NullReferenceException.
            result = ParseBody<TokenResponse>(result_str, response);

            // The body is parsed a second time as ApiResponse just to read the error code; if the
            // body is not JSON and the status is not 500 this throws before any status check runs.
            var errorCode = ParseBody<ApiResponse>(result_str, response).ErrorCode;

            // Maps the HTTP status to a message. The resource text replaces whatever ErrorMessage
            // the body carried.
            switch ((int)response.StatusCode)
            {
                case 400:
                    // Only error code "4001" is mapped for a 400. A 400 with any other code keeps
                    // the ErrorMessage that was deserialized from the body.
                    if (errorCode == "4001")
                        result.ErrorMessage = Resources.ValidationErrMsg;
                    break;
                case 401:
                    // Code "4004" gets the client-code message. Every other 401 gets the
                    // email/password combination message.
                    if (errorCode == "4004")
                        result.ErrorMessage = Resources.ClientCodeErrMsg;
                    else
                        result.ErrorMessage = Resources.CombinationErrMsg;
                    break;
                case 500:
                    result.ErrorMessage = Resources.InternalErrMsg;
                    break;
                default:
                    // Covers 2xx and any status not listed above. ErrorMessage is copied from the
                    // body parsed as ApiResponse, outside ParseBody, so a non-JSON body throws
                    // JsonException here.
                    result.ErrorMessage = Newtonsoft.Json.JsonConvert.DeserializeObject<ApiResponse>(result_str).ErrorMessage;
                    break;
            }

            return result;
        }

        /// <summary>
        /// DALRIRO 家族メンバー登録API
        /// </summary>
        public static async Task<AddUserResponse> AddUserPostAsync(string token, RiyosyaData riyosyaData)
        {
            AddUserResponse result = null;

            // Values other than the two recognised labels are sent unchanged, for example an
            // already numeric "1".
            string gender = riyosyaData.Gender;

            // Translates the display label into the server's code: "男性" becomes "1" and "女性"
            // becomes "2".
            if (riyosyaData.Gender == "男性")
            {
                gender = "1";
            }
            else if (riyosyaData.Gender == "女性")
            {
                gender = "2";
            }

            var formParts = new Dictionary<string, string>();
            formParts.Add("access_token", token);
            formParts.Add("last_name", riyosyaData.LastName);
            formParts.Add("first_name", riyosyaData.FirstName);
            // Only the two kana fields pass through fc.s文字関係.To全角ひらがな. The plain name fields are
            // sent exactly as given.
            formParts.Add("last_name_kana", fc.s文字関係.To全角ひらがな(riyosyaData.LastNameKana));
            formParts.Add("first_name_kana", fc.s文字関係.To全角ひらがな(riyosyaData.FirstNameKana));
            formParts.Add("gender", gender);
            // The birthday is formatted as a four-digit year, two-digit month and two-digit day
            // joined by hyphens, with no time part.
            formParts.Add("birthday", riyosyaData.Birthday.ToString("yyyy-MM-dd"));

            var content = new FormUrlEncodedContent(formParts);
            var path = Settings.Default.ApiUserAdd;

            // This is the log summary only and is built from riyosyaData, not from formParts. The
            // gender and kana conversions above therefore do not appear in it.
            var request = StringUtils.getRequest(token, riyosyaData);

            var response = await httpClient.PostAsync(path, content);

            string result_str = await response.Content.ReadAsStringAsync();
            LogUtils.putRequestResponse(path, request, response, result_str);

            result = ParseBody<AddUserResponse>(result_str, response);

            // This method reads no error code. A 400 and a 401 give the same not-registered
            // message, and a 404 or 409 each have their own message.
            switch ((int)response.StatusCode)
            {
                case 400:
                case 401:
                    result.ErrorMessage = Resources.NotRegistErrMsg;
                    break;
                case 404:
                    result.ErrorMessage = Resources.NoDalriroMemberErrMsg;
                    break;
                case 409:
                    result.ErrorMessage = Resources.AlreadyExistErrMsg;
                    break;
                case 500:
                    result.ErrorMessage = Resources.InternalErrMsg;
                    break;
                default:
                    result.ErrorMessage = Newtonsoft.Json.JsonConvert.DeserializeObject<ApiResponse>(result_str).ErrorMessage;
                    break;
            }

            return result;
        }

        /// <summary>
        /// DALRIRO 家族メンバー削除API
        /// </summary>
        public static async Task<DeleteUserResponse> DeleteUserPostAsync(string token, string userId)
        {
            DeleteUserResponse result = null;

            var formParts = new Dictionary<string, string>();
            formParts.Add("access_token", token);
            formParts.Add("user_id", userId);

            var content = new FormUrlEncodedContent(formParts);
            var path = Settings.Default.ApiUserDelete;

            // The trailing empty string only selects a StringUtils overload for the log text. It
            // is not sent to the server.
            var request = StringUtils.getRequest(token, userId, "");

            var response = await httpClient.PostAsync(path, content);

            string result_str = await response.Content.ReadAsStringAsync();
            LogUtils.putRequestResponse(path, request, response, result_str);

            result = ParseBody<DeleteUserResponse>(result_str, response);

            // A 400 or 401 both mean the member could not be deleted. A 404 means the DALRIRO
            // member was not found.
            switch ((int)response.StatusCode)
            {
                case 400:
                case 401:
                    result.ErrorMessage = Resources.NotDeleteErrMsg;
                    break;
                case 404:
                    result.ErrorMessage = Resources.NoDalriroMemberErrMsg;
                    break;
                case 500:
                    result.ErrorMessage = Resources.InternalErrMsg;
                    break;
                default:
                    result.ErrorMessage = Newtonsoft.Json.JsonConvert.DeserializeObject<ApiResponse>(result_str).ErrorMessage;
                    break;
            }

            return result;
        }

        /// <summary>
        /// DALRIRO マイ薬局登録API
        /// </summary>
        public static async Task<AddMyDrugStoreResponse> AddMyDrugStorePostAsync(string token, string userId, string shopId)
        {
            AddMyDrugStoreResponse result = null;

            var formParts = new Dictionary<string, string>();
            formParts.Add("access_token", token);
            formParts.Add("user_id", userId);
            formParts.Add("shop_id", shopId);

            var content = new FormUrlEncodedContent(formParts);
            var path = Settings.Default.ApiMyDrugStoreAdd;

            var request = StringUtils.getRequest(token, userId, shopId, "");

            var response = await httpClient.PostAsync(path, content);

            string result_str = await response.Content.ReadAsStringAsync();
            LogUtils.putRequestResponse(path, request, response, result_str);

            result = ParseBody<AddMyDrugStoreResponse>(result_str, response);

            // The body is parsed a second time only to read the error code that the 400 branch
            // inspects.
            var errorCode = ParseBody<ApiResponse>(result_str, response).ErrorCode;

            switch ((int)response.StatusCode)
            {
                case 400:
                    // Code "1530200" gets the invalid-pharmacy-ID message. Any other 400 gets the
                    // generic validation message.
                    if (errorCode == "1530200")
                    {
                        result.ErrorMessage = Resources.InvalidPharmacyID;
                    }
                    else
                    {
                        result.ErrorMessage = Resources.ValidationErrMsg;
                    }
                    break;
                case 401:
                    // Every 401 gets the same authentication message here. Unlike the token call,
                    // this method does not split on code "4004".
                    result.ErrorMessage = Resources.CertificationErrMsg;
                    break;
                case 409:
                    result.ErrorMessage = Resources.AlreadyExistErrMsg;
                    break;
                case 500:
                    result.ErrorMessage = Resources.InternalErrMsg;
                    break;
                default:
                    result.ErrorMessage = Newtonsoft.Json.JsonConvert.DeserializeObject<ApiResponse>(result_str).ErrorMessage;
                    break;
            }

            return result;
        }

        /// <summary>
        /// DALRIRO マイ薬局解除API
        /// </summary>
        public static async Task<RemoveMyDrugStoreResponse> RemoveMyDrugStorePostAsync(string token, string userId, string shopId)
        {
            RemoveMyDrugStoreResponse result = null;

            var formParts = new Dictionary<string, string>();
            formParts.Add("access_token", token);
            formParts.Add("user_id", userId);
            formParts.Add("shop_id", shopId);

            var content = new FormUrlEncodedContent(formParts);
            var path = Settings.Default.ApiMyDrugStoreRemove;

            var request = StringUtils.getRequest(token, userId, shopId);

            var response = await httpClient.PostAsync(path, content);

            string result_str = await response.Content.ReadAsStringAsync();
            LogUtils.putRequestResponse(path, request, response, result_str);

            result = ParseBody<RemoveMyDrugStoreResponse>(result_str, response);

            // There is no 409 case, so a 409 reply takes the default branch and keeps the body's
            // own ErrorMessage.
            switch ((int)response.StatusCode)
            {
                case 400:
                    result.ErrorMessage = Resources.ValidationErrMsg;
                    break;
                case 401:
                    result.ErrorMessage = Resources.CertificationErrMsg;
                    break;
                case 500:
                    result.ErrorMessage = Resources.InternalErrMsg;
                    break;
                default:
                    result.ErrorMessage = Newtonsoft.Json.JsonConvert.DeserializeObject<ApiResponse>(result_str).ErrorMessage;
                    break;
            }

            return result;
        }

        /// <summary>
        /// DALRIRO 調剤連携お薬手帳取込依頼API
        /// </summary>
        public static async Task<ApplyMedicineReportResponse> ApplyMedicineReportPostAsync(string token, string userId, string shopId, string patientNumber)
        {
            ApplyMedicineReportResponse result = null;

            var formParts = new Dictionary<string, string>();
            formParts.Add("access_token", token);
            formParts.Add("user_id", userId);
            formParts.Add("shop_id", shopId);
            formParts.Add("patient_number", patientNumber);

            var content = new FormUrlEncodedContent(formParts);
            var path = Settings.Default.ApiMedicineReportApplication;

            // The log summary includes the patient number, which is sent in the form body as
            // patient_number.
            var request = StringUtils.getRequest(token, userId, shopId, patientNumber);

            var response = await httpClient.PostAsync(path, content);

            string result_str = await response.Content.ReadAsStringAsync();
            LogUtils.putRequestResponse(path, request, response, result_str);

            result = ParseBody<ApplyMedicineReportResponse>(result_str, response);

            // This method reads no error code. Every 400 maps to the validation message, and a 409
            // means the import request already exists.
            switch ((int)response.StatusCode)
            {
                case 400:
                    result.ErrorMessage = Resources.ValidationErrMsg;
                    break;
                case 401:
                    result.ErrorMessage = Resources.CertificationErrMsg;
                    break;
                case 409:
                    result.ErrorMessage = Resources.AlreadyExistErrMsg;
                    break;
                case 500:
                    result.ErrorMessage = Resources.InternalErrMsg;
                    break;
                default:
                    result.ErrorMessage = Newtonsoft.Json.JsonConvert.DeserializeObject<ApiResponse>(result_str).ErrorMessage;
                    break;
            }

            return result;
        }

        /// <summary>
        /// DALRIRO 調剤連携お薬手帳取込依頼取消API
        /// </summary>
        public static async Task<DeleteMedicineReport> DeleteMedicineReportPostAsync(string token, string applicationId)
        {
            // Unlike the other methods, the result type has no Response suffix, but it is handled
            // the same way as the others.
            DeleteMedicineReport result = null;

            var formParts = new Dictionary<string, string>();
            formParts.Add("access_token", token);
            formParts.Add("application_id", applicationId);

            var content = new FormUrlEncodedContent(formParts);
            var path = Settings.Default.ApiMedicineReportApplicationDelete;

            var request = StringUtils.getRequest(token, applicationId);

            var response = await httpClient.PostAsync(path, content);

            string result_str = await response.Content.ReadAsStringAsync();
            LogUtils.putRequestResponse(path, request, response, result_str);

            result = ParseBody<DeleteMedicineReport>(result_str, response);

            // The same status mapping as the other report-request calls, except that no 409 case
            // exists, so a 409 takes the default branch.
            switch ((int)response.StatusCode)
            {
                case 400:
                    result.ErrorMessage = Resources.ValidationErrMsg;
                    break;
                case 401:
                    result.ErrorMessage = Resources.CertificationErrMsg;
                    break;
                case 500:
                    result.ErrorMessage = Resources.InternalErrMsg;
                    break;
                default:
                    result.ErrorMessage = Newtonsoft.Json.JsonConvert.DeserializeObject<ApiResponse>(result_str).ErrorMessage;
                    break;
            }

            return result;
        }

        /// <summary>
        /// DALRIRO 調剤連携お薬手帳取込依頼ステータス取得API
        /// </summary>
        public static async Task<MedicineReportStatusResponse> GetMedicineReportStatusGetAsync(string token, string userId)
        {
            MedicineReportStatusResponse result = null;

            // ParseQueryString(string.Empty) gives an empty collection whose ToString URL-encodes
            // each pair and joins them with '&'.
            NameValueCollection query = HttpUtility.ParseQueryString(string.Empty);
            query["access_token"] = token;
            query["user_id"] = userId;

            // The query is appended to the settings path by hand. For example, token "abc" and
            // user "12" give the path plus "?access_token=abc&user_id=12".
            var path = Settings.Default.ApiMedicineReportApplicationStatus + "?" + query.ToString();

            // The QeueryStringsAPI member selects the layout of the log text for this endpoint.
            // The query sent is the one already in path.
            var request = StringUtils.getRequest(query, QeueryStringsAPI.GetMedicineReportStatusGetAsync);
            // A GET request carries no body, so every parameter travels in the URL, including the
            // access token.
            var response = await httpClient.GetAsync(path);

            string result_str = await response.Content.ReadAsStringAsync();

            // Unlike the POST methods, parsing runs before the log call here, so a body that makes
            // ParseBody throw is never logged.
            result = ParseBody<MedicineReportStatusResponse>(result_str, response);

            LogUtils.putRequestResponse(path, request, response, result_str);

            var errorCode = ParseBody<ApiResponse>(result_str, response).ErrorCode;

            // Same mapping as the token call: code "4001" refines a 400, and code "4004" separates
            // the client-code message from the combination message on a 401.
            switch ((int)response.StatusCode)
            {
                case 400:
                    if (errorCode == "4001")
                        result.ErrorMessage = Resources.ValidationErrMsg;
                    break;
                case 401:
                    if (errorCode == "4004")
                        result.ErrorMessage = Resources.ClientCodeErrMsg;
                    else
                        result.ErrorMessage = Resources.CombinationErrMsg;
                    break;
                case 500:
                    result.ErrorMessage = Resources.InternalErrMsg;
                    break;
                default:
                    result.ErrorMessage = Newtonsoft.Json.JsonConvert.DeserializeObject<ApiResponse>(result_str).ErrorMessage;
                    break;
            }

            return result;
        }

        /// <summary>
        /// DALRIRO 服用歴・調剤連携お薬手帳一覧API
        /// </summary>
        public static async Task<MedicineReportListResponse> MedicineReportListGetAsync(string token, string userId, string dosageYear)
        {
            MedicineReportListResponse result = null;

            NameValueCollection query = HttpUtility.ParseQueryString(string.Empty);
            query["access_token"] = token;
            query["user_id"] = userId;
            // dosage_year is passed through as the caller's string, with no format check or
            // conversion.
            query["dosage_year"] = dosageYear;

            var path = Settings.Default.ApiDosageAndReportListGet + "?" + query.ToString();

            var request = StringUtils.getRequest(query, QeueryStringsAPI.MedicineReportListGetAsync);
            var response = await httpClient.GetAsync(path);

            string result_str = await response.Content.ReadAsStringAsync();

            // Parsing also precedes logging here, with the same effect on unparsable bodies as in
            // the status call.
            result = ParseBody<MedicineReportListResponse>(result_str, response);

            LogUtils.putRequestResponse(path, request, response, result_str);

            var errorCode = ParseBody<ApiResponse>(result_str, response).ErrorCode;

            switch ((int)response.StatusCode)
            {
                case 400:
                    if (errorCode == "4001")
                        result.ErrorMessage = Resources.ValidationErrMsg;
                    break;
                case 401:
                    if (errorCode == "4004")
                        result.ErrorMessage = Resources.ClientCodeErrMsg;
                    else
                        result.ErrorMessage = Resources.CombinationErrMsg;
                    break;
                case 500:
                    result.ErrorMessage = Resources.InternalErrMsg;
                    break;
                default:
                    result.ErrorMessage = Newtonsoft.Json.JsonConvert.DeserializeObject<ApiResponse>(result_str).ErrorMessage;
                    break;
            }

            return result;
        }

        /// <summary>
        /// DALRIRO お薬手帳明細情報取得API
        /// </summary>
        public static async Task<MedicineReportDetailResponse> MedicineReportDetailGetAsync(string token, int? reportId)
        {
            MedicineReportDetailResponse result = null;

            NameValueCollection query = HttpUtility.ParseQueryString(string.Empty);
            query["access_token"] = token;
            // A null reportId is still sent, as an empty value ("medicine_report_id="), so the
            // server decides how to reject it. The value 42 would be sent as
            // "medicine_report_id=42".
            query["medicine_report_id"] = reportId.HasValue ? reportId.ToString() : "";

            var path = Settings.Default.ApiMedicineReport + "?" + query.ToString();

            var request = StringUtils.getRequest(query, QeueryStringsAPI.MedicineReportDetailGetAsync);
            var response = await httpClient.GetAsync(path);

            string result_str = await response.Content.ReadAsStringAsync();

            // This GET logs before parsing, as the POST methods do, so the raw reply is recorded
            // even if it is not JSON.
            LogUtils.putRequestResponse(path, request, response, result_str);

            result = ParseBody<MedicineReportDetailResponse>(result_str, response);

            var errorCode = ParseBody<ApiResponse>(result_str, response).ErrorCode;

            switch ((int)response.StatusCode)
            {
                case 400:
                    if (errorCode == "4001")
                        result.ErrorMessage = Resources.ValidationErrMsg;
                    break;
                case 401:
                    if (errorCode == "4004")
                        result.ErrorMessage = Resources.ClientCodeErrMsg;
                    else
                        result.ErrorMessage = Resources.CombinationErrMsg;
                    break;
                case 500:
                    result.ErrorMessage = Resources.InternalErrMsg;
                    break;
                default:
                    result.ErrorMessage = Newtonsoft.Json.JsonConvert.DeserializeObject<ApiResponse>(result_str).ErrorMessage;
                    break;
            }

            return result;
        }

        /// <summary>
        /// DALRIRO お薬のしおり情報取得API
        /// </summary>
        public static async Task<MedicineSioriResponse> MedicineSioriGetAsync(string token, string reportId, string rpNo, string medicineType, string medicineCode)
        {
            MedicineSioriResponse result = null;

            // All five values are sent exactly as given. Null values come from the caller and are
            // not replaced with empty strings, unlike in the detail call.
            NameValueCollection query = HttpUtility.ParseQueryString(string.Empty);
            query["access_token"] = token;
            query["medicine_report_id"] = reportId;
            query["rp_no"] = rpNo;
            query["medicine_type"] = medicineType;
            query["medicine_code"] = medicineCode;

            var path = Settings.Default.ApiMedicineSiori + "?" + query.ToString();

            var request = StringUtils.getRequest(query, QeueryStringsAPI.MedicineSioriGetAsync);
            var response = await httpClient.GetAsync(path);

            string result_str = await response.Content.ReadAsStringAsync();

            LogUtils.putRequestResponse(path, request, response, result_str);

            result = ParseBody<MedicineSioriResponse>(result_str, response);

            var errorCode = ParseBody<ApiResponse>(result_str, response).ErrorCode;
            switch ((int)response.StatusCode)
            {
                case 400:
                    // The 400 code is compared as a number here rather than as a string, so "4802"
                    // and "04802" both reach case 4802.
                    var errorNumber = int.Parse(errorCode);
                    switch (errorNumber)
                    {
                        // Code 4001 maps to the validation message and 4802 maps to the
                        // data-not-found message. Any other 400 code leaves the ErrorMessage taken
                        // from the body.
                        case 4001:
                            result.ErrorMessage = Resources.ValidationErrMsg;
                            break;
                        case 4802:
                            result.ErrorMessage = Resources.DataNotFound;
                            break;
                    }
                    break;
                case 401:
                    if (errorCode == "4004")
                        result.ErrorMessage = Resources.ClientCodeErrMsg;
                    else
                        result.ErrorMessage = Resources.CombinationErrMsg;
                    break;
                case 500:
                    result.ErrorMessage = Resources.InternalErrMsg;
                    break;
                default:
                    // Covers success and any status not listed above, copying ErrorMessage from a
                    // fresh ApiResponse parse of the same body.
                    result.ErrorMessage = Newtonsoft.Json.JsonConvert.DeserializeObject<ApiResponse>(result_str).ErrorMessage;
                    break;
            }

            return result;
        }
    }
}
