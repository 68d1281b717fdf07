/*
 * Base class for main-window pages. On load it sets the window title, it reports when the page is
 * navigated away from, and it turns the session's office-change event into a routed event raised
 * only on the current page. The constructor resolves dependencies through Unity, subscribes to the
 * static Session.Instance event on Loaded, and unsubscribes on Unloaded. Subclasses override
 * ProcessNavigationLoadCompleted and ProcessNavigatedFrom. Each handler that calls them unhooks
 * itself first, so each override runs once per subscription.
 */
using System;
using System.IO;
using System.Reflection;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Navigation;

using SeltaLor.Behaviors;
using SeltaLor.Infrastructure;
using SeltaLor.Services;
using SeltaLor.ViewModels;

using Microsoft.Practices.Unity;

namespace SeltaLor.Views.Shared
{
    /// <summary>
    /// メイン画面で使われるページのベースです。
    /// </summary>
    public class MainPageBase : Page
    {
        /// <summary>
        /// Keeps the NavigationService seen at load so that NavigatedFrom unhooks from the same
        /// instance it subscribed to.
        /// </summary>
        private NavigationService cachedNavigationService;

        /// <summary>
        /// 施設が変更された際に、このページが現在のページであり施設が選択されている場合にのみ発生するルーティングイベント。
        /// </summary>
        public event RoutedEventHandler SelectedOfficeChangedOnCurrent
        {
            add
            {
                this.AddHandler(SelectedOfficeChangedOnCurrentEvent, value);
            }

            remove
            {
                this.RemoveHandler(SelectedOfficeChangedOnCurrentEvent, value);
            }
        }

        private IApplicationInfoService applicationInfoService;
        /// <summary>
        /// IApplicationInfoService の実装インスタンスを取得・設定します。
        /// </summary>
        [Dependency]
        protected virtual IApplicationInfoService ApplicationInfoService
        {
            get { return this.applicationInfoService; }
            set { this.applicationInfoService = value; }
        }

        /// <summary>
        /// BuildUp fills the [Dependency] properties, so ApplicationInfoService is set before
        /// PageLoaded uses it. The static session event is handled by every loaded page, so
        /// the handler filters for the current page.
        /// </summary>
        public MainPageBase()
        {
            // 依存関係を解決
            UnityInjector.Container.BuildUp(this);

            this.Loaded += this.PageLoaded;

            // Removing before adding keeps at most one subscription when Loaded fires again.
            // Unloaded removes it so the static session event no longer holds a reference to an
            // unloaded page.
            this.Loaded += (s, e) =>
            {
                Session.Instance.SelectedOfficeChanged -= this.SessionSelectedOfficeChanged;
                Session.Instance.SelectedOfficeChanged += this.SessionSelectedOfficeChanged;
            };
            this.Unloaded += (s, e) => Session.Instance.SelectedOfficeChanged -= this.SessionSelectedOfficeChanged;
        }

        /// <summary>
        /// Direct routing means the event is raised only on this page and is not routed up or down
        /// the element tree.
        /// </summary>
        public static readonly RoutedEvent SelectedOfficeChangedOnCurrentEvent
             = EventManager.RegisterRoutedEvent(
                 "SelectedOfficeChangedOnCurrent",
                 RoutingStrategy.Direct,
                 typeof(RoutedEventHandler),
                 typeof(MainPageBase));

        /// <summary>
        /// ログアウトできるときに true を取得します。
        /// 既定値は true です。
        /// </summary>
        public virtual bool CanLogout
        {
            get { return true; }
        }

        protected override void OnInitialized(EventArgs e)
        {
            base.OnInitialized(e);

            // Remove-then-add keeps a single subscription. WindowLoadCompleted unhooks itself, so
            // each initialization leads to at most one ProcessNavigationLoadCompleted call.
            NavigationHelper.LoadCompleted -= this.WindowLoadCompleted;
            NavigationHelper.LoadCompleted += this.WindowLoadCompleted;
        }

        private void WindowLoadCompleted(object sender, NavigationEventArgs e)
        {
            NavigationHelper.LoadCompleted -= this.WindowLoadCompleted;

            this.ProcessNavigationLoadCompleted(e);
        }

        /// <summary>
        /// ナビゲーションの読み込みが完了した際に呼ばれます。
        /// </summary>
        /// <param name="e">ナビゲーション時に使われる情報を格納しているオブジェクト。</param>
        protected virtual void ProcessNavigationLoadCompleted(NavigationEventArgs e)
        {
        }

        protected virtual void PageLoaded(object sender, RoutedEventArgs e)
        {
            Assembly thisAssembly = Assembly.GetExecutingAssembly();

            // The title shows the application name, the assembly version and the assembly file's
            // last write time formatted to the minute.
            this.WindowTitle
                = string.Format(
                    "{0}  {1} <{2:yyyy-MM-dd HH:mm}>",
                    this.ApplicationInfoService.ApplicationName,
                    thisAssembly.GetName().Version,
                    File.GetLastWriteTime(thisAssembly.Location));

            this.ApplicationInfoService.MainWindow.SetValue(WindowPageHelper.PageTitleProperty, this.Title);

            // 抜ける時
            this.cachedNavigationService = this.NavigationService;
            // Subscribes on every load. The first Navigated event after that calls
            // ProcessNavigatedFrom once and unhooks the handler.
            this.cachedNavigationService.Navigated += this.NavigatedFrom;
        }

        private void NavigatedFrom(object sender, NavigationEventArgs e)
        {
            this.cachedNavigationService.Navigated -= this.NavigatedFrom;
            this.ProcessNavigatedFrom(e);
        }

        /// <summary>
        /// このページから別のページへ移動した際に呼ばれます。
        /// </summary>
        /// <param name="e">ナビゲーション時に使われる情報を格納しているオブジェクト。</param>
        protected virtual void ProcessNavigatedFrom(NavigationEventArgs e)
        {
        }

        /// <summary>
        /// Runs on every loaded page because the session event is static. The two checks mean only
        /// the current page raises its routed event. A change to no office, such as the one logout
        /// causes, is not forwarded.
        /// </summary>
        private void SessionSelectedOfficeChanged(object sender, EventArgs e)
        {
            // このページが現在のページで、施設が選択されている場合のみイベントを発生させる。
            if (this != NavigationHelper.GetCurrentPage())
            {
                return;
            }

            if (Session.Instance.SelectedOffice == null)
            {
                return;
            }

            var routedEventArgs = new RoutedEventArgs(SelectedOfficeChangedOnCurrentEvent, this);
            this.RaiseEvent(routedEventArgs);
        }
    }
}
