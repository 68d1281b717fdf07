using System;
using System.Windows;

namespace SeltaLor.Services
{
    /// <summary>
    /// メッセージボックスを表示するサービスです。
    /// </summary>
    public interface IMessageBoxService
    {
        MessageBoxResult ShowError(string messageBoxText, string caption = null);
        MessageBoxResult ShowException(Exception exception, string caption = null);
        MessageBoxResult ShowInformation(string messageBoxText, string caption = null);
        MessageBoxResult ShowWarning(string messageBoxText, string caption = null);
        bool ShowYesNo(string messageBoxText, string caption = null, bool defaultYes = true);
        MessageBoxResult Show(string messageBoxText, string caption = null, MessageBoxButton buttons = MessageBoxButton.OK, MessageBoxImage icon = MessageBoxImage.None, MessageBoxResult defaultResult = MessageBoxResult.None, MessageBoxOptions options = MessageBoxOptions.None);
    }
}
