using SeltaLor.Properties;

namespace SeltaLor.Infrastructure
{
    /// <summary>
    /// 設定ファイルで決める動作: 認証サーバーのトークン、返戻機能の常時表示。
    /// </summary>
    public sealed class Config
    {
        public static Config Instance { get; } = new Config();

        private Config()
        {
        }

        public string AuthServerApiToken
        {
            get { return Settings.Default.AuthServerApiToken; }
        }

        public bool ForceRefundEnabled
        {
            get { return Settings.Default.ForceRefundEnabled; }
        }
    }
}
