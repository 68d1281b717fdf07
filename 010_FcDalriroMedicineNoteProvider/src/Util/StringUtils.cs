/*
 * Helpers for the text logged around API calls, plus number parsing, newline encoding and byte
 * conversion. getApiName cuts the endpoint name from a URI. The getRequest overloads build one
 * "request:" line per call shape, either from separate values or from a query string. The
 * remaining methods give an int with a failure value, a newline-free form of a string and back,
 * and the UTF-8 bytes of a string passed to To16進数文字列FromByteArray.
 */
#region

using System;
using System.Text;
using System.Text.RegularExpressions;
using System.Collections.Specialized;
using System.Diagnostics;
using FCLib.fc;
using FcDalriroMedicineNoteProvider.Model;
using FcDalriroMedicineNoteProvider.Logic;

#endregion

namespace FcDalriroMedicineNoteProvider.Util
{
    static class StringUtils
    {
        public static string UnescapeUnicode(string unicodeStrings)
        {
            return Regex.Unescape(unicodeStrings);
        }

        public static string getApiName(string uri)
        {
            if (uri == null || uri.Length == 0) return "" ;
            // A single character, even "/", is returned as it is.
            if (uri.Length == 1) return uri;
            return ((uri.LastIndexOf("/") < 0 || uri.LastIndexOf("/") >= uri.Length+1 ) ? uri : uri.Substring(uri.LastIndexOf("/")+1)) ;
        }

        public static string getRequestToken(string email, string password, string clientCode)
        {
            // The password parameter is not used, and eight asterisks are written in its place
            // whatever its length.
            return "request:  email=" + email + " password=********" + " clientCode=" + clientCode;
        }

        public static string getRequest(string token, RiyosyaData data)
        {
            // Values are concatenated as they are, so a null field appears as nothing after its
            // "=".
            return "request:  token=" + token
                                 + " last_name=" + data.LastName
                                 + " first_name=" + data.FirstName
                                 + " last_name_kana=" + data.LastNameKana
                                 + " last_name_kana=" + data.LastNameKana
                                 + " first_name_kana=" + data.FirstNameKana
                                 + " gender=" + data.Gender
                                 + " birthday=" + data.Birthday;
        }

        public static string getRequest(string token, string userId, int external_ignore_flg)
        {
            return "request:  token=" + token
                                 + " user_id=" + userId 
                                 + " external_ignore_flg=" + external_ignore_flg;
        }

        public static string getRequest(string token, string userId, string shopId, int charge_status)
        {
            return "request:  token=" + token
                                 + " user_id=" + userId
                                 + " shop_id=" + shopId
                                 + " charge_status=" + charge_status;
        }

        public static string getRequest(string token, string userId, string shopId)
        {
            return "request:  token=" + token
                                 + " user_id=" + userId
                                 + " shop_id=" + shopId;
        }

        public static string getRequest(string token, string userId, string shopId, string patientNumber)
        {
            return "request:  token=" + token
                                 + " user_id=" + userId
                                 + " shop_id=" + shopId
                                 + " patient_number=" + patientNumber;
        }

        public static string getRequest(string token, string applicationId )
        {
            return "request:  token=" + token
                                 + " application_id=" + applicationId;
        }

        public static string getRequest(NameValueCollection queryString, QeueryStringsAPI api)
        {
            // Each case reads only the keys that API uses. A key missing from queryString yields
            // null, which concatenates as an empty value.
            switch(api)
            {
                case QeueryStringsAPI.GetMedicineReportStatusGetAsync:
                    return "request:  token=" + queryString["access_token"]
                                        + " user_id=" + queryString["user_id"];

                case QeueryStringsAPI.MedicineReportListGetAsync:
                    return "request:  token=" + queryString["access_token"]
                                        + " user_id=" + queryString["user_id"]
                                        + " dosage_year=" + queryString["dosage_year"];

                case QeueryStringsAPI.MedicineReportDetailGetAsync:
                    return "request:  token=" + queryString["access_token"]
                                        + " medicine_report_id=" + queryString["medicine_report_id"];

                case QeueryStringsAPI.MedicineSioriGetAsync:
                    return "request:  token=" + queryString["access_token"]
                                        + " medicine_report_id=" + queryString["medicine_report_id"]
                                        + " rp_no=" + queryString["rp_no"]
                                        + " medicine_type=" + queryString["medicine_type"]
                                        + " medicine_code=" + queryString["medicine_code"];
            }
            // Any other enum value yields an empty string.
            return "";
        }

        /// <summary>
        /// stringからintへの変換
        /// </summary>
        /// <param name="strValue"></param>
        /// <returns></returns>
        public static int ConvertInt(string strValue)
        {
            // Returns Int32.MinValue when parsing fails, so null, "", "12a" and values outside the
            // int range all give -2147483648, and a caller can tell failure from a parsed 0.
            int intValue = 0;
            if (int.TryParse(strValue, out intValue))
            {
            }
            else
            {
                // Debug.WriteLine is compiled only into DEBUG builds, so release builds fail
                // without any output.
                Debug.WriteLine("StringUtils.ConvertInt() で int に変換できませんでした。");

                intValue = Int32.MinValue;
            }

            return intValue;
        }

        public static string SpecialCharacterEncode(this string str)
        {
            // str must not be null, since Replace is called on it.
            string ret = str;

            // CRLF must be replaced before a lone LF, because in the other order "a\r\nb" would
            // become "a\r_&rb". So "a\r\nb\nc" encodes to "a_&rb_&rc".
            ret = ret.Replace("\r\n", "_&r");
            ret = ret.Replace("\n", "_&r");

            return ret;
        }

        public static string SpecialCharacterDecode(this string str)
        {
            string ret = str;

            // Every marker becomes CRLF, so text that had a lone LF comes back with CRLF, and
            // "a_&rb_&rc" decodes to "a\r\nb\r\nc".
            ret = ret.Replace("_&r", "\r\n");

            return ret;
        }

        public static string ConvertHexadecimalString(this string value)
        {
            string ret = "";

            // Null or empty input returns "" without conversion. Other text is encoded as UTF-8,
            // and To16進数文字列FromByteArray then runs on those bytes.
            if (!string.IsNullOrEmpty(value))
            {
                ret = Encoding.UTF8.GetBytes(value).To16進数文字列FromByteArray();
            }

            return ret;
        }

    }
}
