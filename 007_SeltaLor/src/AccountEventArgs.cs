using System;

namespace SeltaLor
{
    /// <summary>
    /// VALDERIA のアカウント (法人ID、ログインID、暗号化したパスワード) をホストと受け渡すイベントの引数です。
    /// 予備のアカウントを求めるイベントでは、ハンドラが値を入れて返します。
    /// </summary>
    public class AccountEventArgs : EventArgs
    {
        public string CorpId { get; set; }
        public string LoginId { get; set; }
        public string EncryptedPassword { get; set; }
    }
}
