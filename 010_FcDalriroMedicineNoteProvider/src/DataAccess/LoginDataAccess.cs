using System;
using FCLib;
using FcDalriroMedicineNoteProvider.Model;
using FcDalriroMedicineNoteProvider.Util;

namespace FcDalriroMedicineNoteProvider.DataAccess
{
    /// <summary>
    /// Reads and writes the DALRIRO login settings held in the company registration table.
    /// </summary>
    internal class LoginDataAccess : BaseDataAccess
    {
        #region テーブルの列名
        /// <summary>
        /// テーブル名
        /// </summary>
        private static readonly string TableName = "M_登録情報_自社";

        /// <summary>
        /// EPARK連携メールアドレス
        /// </summary>
        private static readonly string Email = "EPARKお薬手帳_メールアドレス";

        /// <summary>
        /// EPARKパスワード
        /// </summary>
        private static readonly string Password = "EPARKお薬手帳_パスワード";

        /// <summary>
        /// EPARKクライアントコード
        /// </summary>
        private static readonly string ClinetCode = "EPARKお薬手帳_クライアントコード";
        
        #endregion テーブルの列名

        #region データ取得
        
        /// <summary>
        /// ログインデータの取得
        /// </summary>
        /// <returns>お薬手帳ログインデータ</returns>
        public LoginData GetLoginData()
        {
            // ログイン情報
            LoginData loginData = new LoginData();

            try
            {
                cAdo db = fc.AdoObj_Seq;
                // No condition is given, so the settings are taken from the first row of the
                // table.
                db.GetRs_SelectAll(TableName, "", "");

                if (!db.EOF)
                {
                    loginData.Email = db.GetString(Email);
                    string passTmp = db.GetString(Password);
                    // An empty password is passed through as is and not decrypted.
                    if (!string.IsNullOrEmpty(passTmp))
                    {
                        passTmp = CryptoServiceProvider.Decrypt(db.GetString(Password));
                    }
                    loginData.Password = passTmp;
                    loginData.ClientCode = db.GetString(ClinetCode);
                }
            }
            catch (Exception ex)
            {
                LogUtils.putException(ex);
            }

            return loginData;
        }
        #endregion

        #region データ更新

        /// <summary>
        /// ログイン情報の更新
        /// </summary>
        /// <param name="email">メールアドレス</param>
        /// <param name="password">パスワード</param>
        /// <param name="clientCode">クライアントコード</param>
        /// <returns>true:成功/false:失敗</returns>
        public bool UpdateLoginData(string email, string password, string clientCode)
        {
            bool result = true;
            cAdo lockedDb = null;

            try
            {
                cAdo db = fc.AdoObj_Upd;
                // The row lock replaces the update connection taken on the line above.
                db = mLock.LockDB(en.LOCK_TYPE.行ロック);
                lockedDb = db;
                // No condition is given, so the update touches the row opened without a filter.
                db.GetRs_Update(TableName, "");
                db.SetString(Email, email);
                var passTemp = password;
                // An empty password is stored unencrypted as empty, matching the read side, which
                // skips decryption for empty values.
                if (!string.IsNullOrEmpty(passTemp))
                {
                    passTemp = CryptoServiceProvider.Encrypt(password);
                }
                db.SetString(Password, passTemp);
                db.SetString(ClinetCode, clientCode);
                db.Update();
                // The lock is released after a successful update; on an earlier failure it is rolled back in the catch block.
                lockedDb = null;
                mLock.UnLockDB(db, "", DateTime.MinValue);
            }
            catch (Exception ex)
            {
                // On an exception the lock, if it was taken and not yet released, is rolled back here.
                LogUtils.putException(ex);
                if (lockedDb != null)
                {
                    mLock.CancelLockDB(lockedDb);
                }
                result = false;
            }

            return result;
        }
        #endregion
    }
}
