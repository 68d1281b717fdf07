/*
 * Sets up the WPF application. It fills its services from the shared Unity container and sends
 * every unhandled exception, whether from the UI dispatcher, the AppDomain or an unobserved task,
 * to a dated error log and an error message box. Unless built through the test constructor, it
 * upgrades the stored settings and applies them to the DalveRia library. It also hooks the HTTP
 * client factory's retry callback so each retried request is logged with its URI. BuildUp runs
 * first because all three exception handlers use the injected MessageBoxService.
 */
using System;
using System.ComponentModel;
using System.IO;
using System.Reflection;
using System.Threading.Tasks;
using System.Windows;
using SeltaLor.Infrastructure;
using SeltaLor.Services;
using SeltaLor.Views;
using DalveRia;
using System.Windows.Threading;
using SeltaLor.Models;
using Microsoft.Practices.Unity;
using SeltaLor.Services.Impl;
using SeltaLor.Repositories;
using SeltaLor.ViewModels;
using DalveRia.Utilities;
using DalveRia.Json;

namespace SeltaLor
{
    /// <summary>
    /// App.xaml の相互作用ロジック
    /// </summary>
    public partial class App : Application
    {
        #region ------------------------------------------- フィールド
        /// <summary>
        /// Static, so it exists before any error handler runs. Logs go to a SeltaLorLogs folder
        /// beside the executing assembly. For an executable named X.exe, the file name pattern is
        /// X.Error.{0:yyyy-MM-dd}.log.
        /// </summary>
        internal static readonly ErrorFileLogger ErrorFileLogger = new ErrorFileLogger(
                                                                       // アプリケーション本体の情報が取れるアセンブリであることに注意。
                                                                       Assembly.GetExecutingAssembly()
                                                                       // ファイル出力の位置
                                                                     , Path.Combine(
                                                                           Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location)
                                                                         , "SeltaLorLogs"
                                                                           )
                                                                       // 実行している .exe の名称に、実行日を付与する
                                                                     , string.Concat(
                                                                           Path.GetFileNameWithoutExtension(Assembly.GetExecutingAssembly().Location)
                                                                         , ".Error.{0:yyyy-MM-dd}.log"
                                                                           )
                                                                       );
        #endregion

        #region ------------------------------------------- プロパティ
        /// <summary>
        /// Set by the BuildUp call in the constructor because of the Dependency attribute, not by
        /// constructor injection; virtual, so a subclass can override it.
        /// </summary>
        [Dependency]
        protected virtual IMessageBoxService MessageBoxService { get; set; }
        #endregion

        #region ------------------------------------------- コンストラクタ
        /// <summary>
        /// The constructor used at normal startup, which always upgrades and applies stored
        /// settings.
        /// </summary>
        public App()
            : this(true) { }

        /// <summary>
        /// テスト用
        /// </summary>
        /// <param name="prepareSettings"></param>
        internal App(bool prepareSettings)
        {
            // 依存関係解決
            UnityContainerExtensions.BuildUp(UnityInjector.Container, this);

            // エラー通知用ログ
            DispatcherUnhandledException += ApplicationDispatcherUnhandledException;
            // Covers exceptions on non-UI threads; this event has no Handled flag, so the handler
            // can only log and report the exception.
            AppDomain.CurrentDomain.UnhandledException += CurrentDomainUnhandledException;
            // Raised when a faulted task whose exception was never read is finalized.
            TaskScheduler.UnobservedTaskException += TaskSchedulerUnobservedTaskException;

            // 設定値を適用
            if (prepareSettings)
            {
                // The upgrade runs before ApplyToDalveRia so the values applied are the ones left
                // after any upgrade step.
                SeltaLor.Properties.Settings.Default.UpgradeIfRequired();
                SeltaLor.Properties.Settings.Default.ApplyToDalveRia();
            } // end if

            // This is an assignment, not an event subscription, so it replaces any callback set
            // earlier; attempts with WillRetry false are not logged here.
            ValderiaHttpClientFactory.RetryableException 
                = ((RetryHttpExceptionEventArgs args) =>
                                {
                                    // リトライする時だけログを残す
                                    if (args.WillRetry)
                                    {
                                        var message = String.Format("HTTPリクエストでエラーが発生したのでリトライします。\r\n{0}", args.RequestMessage.RequestUri);
                                        ErrorFileLogger.Write(args.Exception, message);
                                    }
                });
        }
        #endregion

        #region ------------------------------------------- メソッド
        private void ApplicationDispatcherUnhandledException(object sender, DispatcherUnhandledExceptionEventArgs e)
        {
            // Marking the exception handled stops it from ending the application, so the app keeps
            // running after the message box closes.
            e.Handled = true;

            // A failure while writing the log is swallowed so the message box is still shown.
            try
            {
                ErrorFileLogger.Write(e.Exception);
            }
            catch (Exception) { }

            MessageBoxService.ShowError(this.GetExceptionMessage(e.Exception));
        }

        private void CurrentDomainUnhandledException(object sender, UnhandledExceptionEventArgs e)
        {
            // ExceptionObject is typed object, so it is cast to Exception before logging.
            var exception = (Exception)e.ExceptionObject;
            ErrorFileLogger.Write(exception);

            MessageBoxService.ShowError(this.GetExceptionMessage(exception));
        }

        private void TaskSchedulerUnobservedTaskException(object sender, UnobservedTaskExceptionEventArgs e)
        {
            // Marking it observed keeps the runtime's unobserved-exception policy from escalating
            // it; it is then logged and shown like the other two cases.
            e.SetObserved();
            ErrorFileLogger.Write(e.Exception);

            MessageBoxService.ShowError(this.GetExceptionMessage(e.Exception));
        }

        /// <summary>
        /// Picks the message box text. For an AggregateException, such as an unobserved task
        /// reports, InnerException is its first inner exception, and that message is shown. An
        /// AggregateException with no inner exception, and every other exception, shows its own
        /// message.
        /// </summary>
        private string GetExceptionMessage(Exception exception)
        {
            var aggregateException = exception as AggregateException;

            if (aggregateException != null && aggregateException.InnerException != null)
            {
                return aggregateException.InnerException.Message;
            }

            return exception.Message;
        }

        protected override void OnStartup(StartupEventArgs e)
        {
            base.OnStartup(e);
        }

        protected override void OnExit(ExitEventArgs e)
        {
            base.OnExit(e);
        }
        #endregion
    } // end class
} // end namespace
