using System.Configuration;
using DalveRia.Account;
using DalveRia.Utilities;

namespace SeltaLor.Properties
{
    /// <summary>
    /// SeltaLor の設定です。接続先はホストの .config (applicationSettings/SeltaLor.Properties.Settings) で変えられ、
    /// 既定はこの機械の Web スタンドイン (127.0.0.1) です。前回のログインIDはユーザー設定に残します。
    /// </summary>
    internal sealed class Settings : ApplicationSettingsBase
    {
        public static Settings Default { get; } = (Settings)Synchronized(new Settings());

        [ApplicationScopedSetting, DefaultSettingValue("http://127.0.0.1:18080/")]
        public string ValderiaBaseAddress
        {
            get { return (string)this["ValderiaBaseAddress"]; }
        }

        [ApplicationScopedSetting, DefaultSettingValue("http://127.0.0.1:18080/")]
        public string AuthServerBaseAddress
        {
            get { return (string)this["AuthServerBaseAddress"]; }
        }

        [ApplicationScopedSetting, DefaultSettingValue("")]
        public string AuthServerApiToken
        {
            get { return (string)this["AuthServerApiToken"]; }
        }

        [ApplicationScopedSetting, DefaultSettingValue("False")]
        public bool ForceRefundEnabled
        {
            get { return (bool)this["ForceRefundEnabled"]; }
        }

        [UserScopedSetting, DefaultSettingValue("")]
        public string CorpId
        {
            get { return (string)this["CorpId"]; }
            set { this["CorpId"] = value; }
        }

        [UserScopedSetting, DefaultSettingValue("")]
        public string LoginId
        {
            get { return (string)this["LoginId"]; }
            set { this["LoginId"] = value; }
        }

        [UserScopedSetting, DefaultSettingValue("True")]
        public bool UpgradeRequired
        {
            get { return (bool)this["UpgradeRequired"]; }
            set { this["UpgradeRequired"] = value; }
        }

        /// <summary>版が変わって初めての起動なら、前の版のユーザー設定を引き継ぎます。</summary>
        public void UpgradeIfRequired()
        {
            if (!UpgradeRequired) return;
            Upgrade();
            UpgradeRequired = false;
            Save();
        }

        /// <summary>接続先を DalveRia に渡します。</summary>
        public void ApplyToDalveRia()
        {
            ValderiaHttpClientFactory.BaseAddress = ValderiaBaseAddress;
            AccountClient.BaseAddress = AuthServerBaseAddress;
        }
    }
}
