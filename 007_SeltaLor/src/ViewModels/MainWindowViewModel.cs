using SeltaLor.Views;
using System.Windows;

namespace SeltaLor.ViewModels
{
    /// <summary>
    /// メインウィンドウのViewModelです。
    /// </summary>
    public class MainWindowViewModel : ContainerViewModelBase
    {

    }
}
