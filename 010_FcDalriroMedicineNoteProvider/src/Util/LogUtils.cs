/*
 * Writes application log entries through one log4net logger. Request and response pairs are logged
 * only when the DalriroLog setting is on. That setting is read once, when the class is first used,
 * so later changes to it are not seen. The other methods log whether or not the setting is on.
 */
#region

using System;
using System.Net.Http;
using FcDalriroMedicineNoteProvider.Util;
using FcDalriroMedicineNoteProvider.Properties;

#endregion

namespace FcDalriroMedicineNoteProvider.Util
{
    class LogUtils
    {
        // log4netを使用する
        static log4net.ILog log = log4net.LogManager.GetLogger("Logger_DalriroMedeicineNote");

        static bool dalriroLog = Settings.Default.DalriroLog;

        /// <summary>
        /// Successful responses go to Info and all others to Error, three lines each. With logging
        /// off nothing is written, but resultJson is still unescaped first and must not be null.
        /// </summary>
        public static void putRequestResponse(string uri, string request, HttpResponseMessage httpResponse, string resultJson)
        {
            var response = StringUtils.UnescapeUnicode(resultJson);
            String apiName = StringUtils.getApiName(uri);

            if (dalriroLog && httpResponse.IsSuccessStatusCode)
            {
                log.Info("["+apiName+"]");
                log.Info(request);
                log.Info("response: (" + httpResponse.StatusCode + ") " + response);
            }
            else if (dalriroLog)
            {
                log.Error("[" + apiName + "]");
                log.Error(request);
                log.Error("response: (" + httpResponse.StatusCode + ") " + response);
            }
        }

        public static void putException(Exception ex)
        {
            // Fatal entries are written whatever the DalriroLog setting is.
            log.Fatal(ex.Message);
            log.Fatal(ex.StackTrace.ToString());
        }

        /// <summary>
        /// DEBUGログ
        /// </summary>
        /// <param name="s"></param>
        public static void putDebug(string s)
        {
            log.Debug(s);
        }

        /// <summary>
        /// INFOログ
        /// </summary>
        /// <param name="s"></param>
        public static void putInfo(string s)
        {
            log.Info(s);
        }


        /// <summary>
        /// ERRORログ
        /// </summary>
        /// <param name="s"></param>
        public static void putError(string s)
        {
            log.Error(s);
        }

    }
}
