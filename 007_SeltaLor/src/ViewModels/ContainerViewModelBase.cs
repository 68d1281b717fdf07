using Microsoft.Practices.Unity;
using SeltaLor.Infrastructure;
using SeltaLor.Services;
using SeltaLor.ViewModels.Services;

namespace SeltaLor.ViewModels
{
    /// <summary>
    /// DI コンテナからサービスを受け取り、共有の <see cref="ViewModels.Session"/> を使う ViewModel 基底です。
    /// </summary>
    public abstract class ContainerViewModelBase : ValidatableViewModelBase
    {
        protected ContainerViewModelBase()
        {
            UnityInjector.Container.BuildUp(GetType(), this);
        }

        [Dependency]
        public IMessageBoxService MessageBoxService { get; set; }

        [Dependency]
        public IApplicationInfoService ApplicationInfoService { get; set; }

        [Dependency]
        public IDateTimeService DateTimeService { get; set; }

        protected Session Session
        {
            get { return Session.Instance; }
        }
    }
}
