/*
 * Sends the login parameters as JSON to /apiLogin/ through the inherited PostBase request helper
 * and returns the reply's data field. A server reply flagged as an invalid user becomes a null
 * result instead of an exception, and any other ValderiaResponseException is rethrown to the
 * caller.
 */
using DalveRia.Json;
using System;
using System.Diagnostics.Contracts;

namespace DalveRia.Transmission
{
    public class LoginPost : PostBase
    {
        /// <summary>
        /// ユーザー認証を取得します。
        /// </summary>
        /// <param name="parameter">認証パラメタ（NULL 不可）</param>
        /// <returns>ユーザー認証情報</returns>
        public LoginResult Authenticate(LoginParameter parameter)
        {
            // Contractで定義されないと検査後Nullになるので強制的にここでチェックする
            if (parameter == null)
                throw new ArgumentNullException(nameof(parameter));

            Contract.Requires(parameter != null, $"{nameof(parameter)} != null");

            LoginResult result;
            try
            {
                // 認証します
                var response = RequestAsJson<LoginParameter, LoginResult>("/apiLogin/", parameter);
                // 結果
                result = response.data;
            }
            catch (ValderiaResponseException ex)
            {
                // 無効ユーザー
                if(ex.ResponseCode == ValderiaResponseCode.InvalidUser)
                {
                    // Callers must read null as rejected credentials, which is distinct from
                    // transport or other server failures because those still throw.
                    result = null;
                }
                else
                {
                    // ほかは通す
                    throw;
                }
            }

            return result;
        }
    }
}
