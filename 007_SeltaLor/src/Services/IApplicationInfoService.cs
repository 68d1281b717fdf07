using System.Windows;

namespace SeltaLor.Services
{
    /// <summary>
    /// アプリ名とメインウィンドウを与えるサービスです。
    /// </summary>
    public interface IApplicationInfoService
    {
        string ApplicationName { get; }
        Window MainWindow { get; }
    }
}
