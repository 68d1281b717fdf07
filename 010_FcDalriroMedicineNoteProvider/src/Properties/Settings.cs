using System.Configuration;

namespace FcDalriroMedicineNoteProvider.Properties
{
    /// <summary>
    /// お薬手帳APIの接続先とログ出力の設定。ホストの .config の
    /// applicationSettings/FcDalriroMedicineNoteProvider.Properties.Settings で上書きできる。
    /// </summary>
    internal sealed partial class Settings : ApplicationSettingsBase
    {
        private static readonly Settings defaultInstance = (Settings)Synchronized(new Settings());

        public static Settings Default
        {
            get { return defaultInstance; }
        }

        [ApplicationScopedSetting]
        [DefaultSettingValue("http://127.0.0.1:18080/")]
        public string BaseUri
        {
            get { return (string)this["BaseUri"]; }
        }

        /// <summary>ミリ秒</summary>
        [ApplicationScopedSetting]
        [DefaultSettingValue("30000")]
        public int Timeout
        {
            get { return (int)this["Timeout"]; }
        }

        [ApplicationScopedSetting]
        [DefaultSettingValue("emn/token")]
        public string ApiToken
        {
            get { return (string)this["ApiToken"]; }
        }

        [ApplicationScopedSetting]
        [DefaultSettingValue("emn/user/add")]
        public string ApiUserAdd
        {
            get { return (string)this["ApiUserAdd"]; }
        }

        [ApplicationScopedSetting]
        [DefaultSettingValue("emn/user/delete")]
        public string ApiUserDelete
        {
            get { return (string)this["ApiUserDelete"]; }
        }

        [ApplicationScopedSetting]
        [DefaultSettingValue("emn/mydrugstore/add")]
        public string ApiMyDrugStoreAdd
        {
            get { return (string)this["ApiMyDrugStoreAdd"]; }
        }

        [ApplicationScopedSetting]
        [DefaultSettingValue("emn/mydrugstore/remove")]
        public string ApiMyDrugStoreRemove
        {
            get { return (string)this["ApiMyDrugStoreRemove"]; }
        }

        [ApplicationScopedSetting]
        [DefaultSettingValue("emn/medicinereport/application")]
        public string ApiMedicineReportApplication
        {
            get { return (string)this["ApiMedicineReportApplication"]; }
        }

        [ApplicationScopedSetting]
        [DefaultSettingValue("emn/medicinereport/application/delete")]
        public string ApiMedicineReportApplicationDelete
        {
            get { return (string)this["ApiMedicineReportApplicationDelete"]; }
        }

        [ApplicationScopedSetting]
        [DefaultSettingValue("emn/medicinereport/application/status")]
        public string ApiMedicineReportApplicationStatus
        {
            get { return (string)this["ApiMedicineReportApplicationStatus"]; }
        }

        [ApplicationScopedSetting]
        [DefaultSettingValue("emn/dosageandreport/list")]
        public string ApiDosageAndReportListGet
        {
            get { return (string)this["ApiDosageAndReportListGet"]; }
        }

        [ApplicationScopedSetting]
        [DefaultSettingValue("emn/medicinereport")]
        public string ApiMedicineReport
        {
            get { return (string)this["ApiMedicineReport"]; }
        }

        [ApplicationScopedSetting]
        [DefaultSettingValue("emn/medicinesiori")]
        public string ApiMedicineSiori
        {
            get { return (string)this["ApiMedicineSiori"]; }
        }

        /// <summary>API の要求と応答をログに出すか</summary>
        [ApplicationScopedSetting]
        [DefaultSettingValue("True")]
        public bool DalriroLog
        {
            get { return (bool)this["DalriroLog"]; }
        }
    }
}
