using System.Windows;
using Microsoft.Practices.Unity;
using SeltaLor.Services;
using SeltaLor.Services.Impl;
using SeltaLor.ViewModels.Services;
using SeltaLor.Views;

namespace SeltaLor.Infrastructure
{
    /// <summary>
    /// アプリ全体で使う DI コンテナです。サービスは 1 つずつ共有し、ウィンドウはキーで引きます。
    /// </summary>
    public static class UnityInjector
    {
        public static IUnityContainer Container { get; } = CreateContainer();

        private static IUnityContainer CreateContainer()
        {
            var container = new UnityContainer();
            container.RegisterSingleton<IApplicationInfoService, ApplicationInfoService>();
            container.RegisterSingleton<IMessageBoxService, MessageBoxService>();
            container.RegisterSingleton<IDateTimeService, DateTimeService>();
            container.RegisterType<Window, OfficeSelectionWindow>(OfficeSelectionWindow.OfficeSelectionWindowKey);
            return container;
        }
    }
}
