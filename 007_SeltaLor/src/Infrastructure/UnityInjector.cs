using System.Reflection;
using System.Windows;
using Microsoft.Practices.Unity;
using Unity.Builder;
using Unity.Extension;
using Unity.Strategies;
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
            container.AddExtension(new NonPublicDependencyExtension());
            container.RegisterSingleton<IApplicationInfoService, ApplicationInfoService>();
            container.RegisterSingleton<IMessageBoxService, MessageBoxService>();
            container.RegisterSingleton<IDateTimeService, DateTimeService>();
            container.RegisterType<Window, OfficeSelectionWindow>(OfficeSelectionWindow.OfficeSelectionWindowKey);
            return container;
        }

        /// <summary>
        /// The code marks protected properties with [Dependency] (ValderiaFacade, App, MainPageBase,
        /// MessageBoxService); Unity 5 fills public ones only, so this step fills the non-public ones
        /// on BuildUp and Resolve.
        /// </summary>
        private sealed class NonPublicDependencyExtension : UnityContainerExtension
        {
            protected override void Initialize()
            {
                Context.Strategies.Add(new NonPublicDependencyStrategy(), UnityBuildStage.Initialization);
            }
        }

        private sealed class NonPublicDependencyStrategy : BuilderStrategy
        {
            public override void PostBuildUp(ref BuilderContext context)
            {
                var target = context.Existing;
                if (target == null) return;
                foreach (var property in target.GetType().GetProperties(BindingFlags.Instance | BindingFlags.NonPublic))
                {
                    var attribute = property.GetCustomAttribute<DependencyAttribute>(true);
                    if (attribute == null || !property.CanWrite) continue;
                    property.SetValue(target, context.Resolve(property.PropertyType, attribute.Name));
                }
            }
        }
    }
}
