using System;

namespace DalveRia.Account
{
    /// <summary>
    /// 認証サーバーが正常以外の結果コードを返したことを表します。
    /// </summary>
    public class AccountException : ValderiaException
    {
        public AccountResultCode ResultCode { get; }

        /// <summary>サーバー側の障害 (予備のアカウントで続けてよい失敗) なら true。</summary>
        public bool IsSystemFailure
        {
            get { return ResultCode == AccountResultCode.SystemErr; }
        }

        public AccountException(AccountResultCode resultCode, string message)
            : base(message)
        {
            ResultCode = resultCode;
        }
    }
}
