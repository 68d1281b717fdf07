/*
 * Runs the WPF screens of the transmission feature from a Windows Forms host. Construction
 * validates the cloud code and office map, creates the WPF application and merges its resources if
 * none exists yet, and injects its services. Each public Show or Remind method first refuses to
 * run while a main window is visible. It then logs in through Login and opens a page or the
 * reminder window. Login gets an account from the authentication server, can fall back to the
 * static BackupAccountNeeded handler, and signs into the shared Session singleton. Failures close
 * the main window and surface as ValderiaException.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Linq;
using System.Net.Http;
using System.Reflection;
using System.Text;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Forms.Integration;
using SeltaLor.Infrastructure;
using SeltaLor.Models;
using SeltaLor.Properties;
using SeltaLor.Services;
using SeltaLor.ViewModels;
using SeltaLor.Views;
using DalveRia;
using DalveRia.Account;
using DalveRia.Utilities;
using Microsoft.Practices.Unity;

namespace SeltaLor
{
    // スレッド対応外．
    public class ValderiaFacade
    {
        public static event EventHandler<AccountEventArgs> BackupAccountNeeded;
        public static event EventHandler<AccountEventArgs> AccountLoggedIn; 
        public static event EventHandler<AccountEventArgs> AccountLoginFailed;
        public event EventHandler<CancelEventArgs> BeforeLogin;

        /// <summary>
        /// イベントハンドラを土台から解除する．
        /// 各メニューから使われているイベントハンドラが解除されずにメモリリークする問題が知られている．
        /// </summary>
        public static void ClearEvents()
        {
            BackupAccountNeeded = null;
            AccountLoggedIn = null;
        }

        /// <summary>
        /// Stored as given; validation only rejects values that are blank or made only of '0'
        /// characters.
        /// </summary>
        private readonly string cloudCode;
        public string CloudCode { get { return cloudCode; } }
        
        /// <summary>
        /// Passes straight through to the Session singleton, so every facade instance shares the
        /// value instead of holding its own.
        /// </summary>
        public bool CanSendPlainFile
        {
            get { return Session.CanSendPlainFile; }
            set { Session.CanSendPlainFile = value; }
        }

        private readonly AccountClient accountClient;
        /// <summary>
        /// Handed to Session.Unauthorized on each Login; validation rejects a null or empty map.
        /// </summary>
        private readonly SortedDictionary<string, string> officeNumberNames;

        /// <summary>
        /// Filled by UnityInjector.Container.BuildUp in the constructor; that must happen before
        /// IsAlreadyShown, CloseMainWindow or ThrowUnhandledException use these services.
        /// </summary>
        [Dependency]
        protected virtual IMessageBoxService MessageBoxService { get; set; }
        [Dependency]
        protected virtual IApplicationInfoService ApplicationInfoService { get; set; }
        /// <summary>
        /// Virtual so a subclass can supply another Session; by default every facade uses the same
        /// Session.Instance.
        /// </summary>
        protected virtual Session Session { get { return Session.Instance; } }

        /// <summary>
        /// Returns false and leaves facade null when validation fails, instead of throwing as the
        /// public constructor does; the validation message is not passed back.
        /// </summary>
        public static bool TryCreate(string cloudCode, SortedDictionary<string, string> officeNumberNames, out ValderiaFacade facade)
        {
            facade = null;

            var message = ValidateForCreate(cloudCode, officeNumberNames);
            if (!string.IsNullOrEmpty(message))
            {
                return false;
            }

            // Validation already passed above, so the constructor is told to skip it.
            facade = new ValderiaFacade(false, cloudCode, officeNumberNames, null);
            return true;
        }

        public static void ShutdownApplication()
        {
            if (Application.Current != null)
            {
                Application.Current.Shutdown();
            }
        }

        public ValderiaFacade(string cloudCode, SortedDictionary<string, string> officeNumberNames)
            : this(true, cloudCode, officeNumberNames, null)
        {
        }

        protected ValderiaFacade(bool validateParameters, string cloudCode, SortedDictionary<string, string> officeNumberNames, AccountClient accountClient)
        {
            UnityInjector.Container.BuildUp(this);

            if (validateParameters)
            {
                var message = ValidateForCreate(cloudCode, officeNumberNames);
                if (!string.IsNullOrEmpty(message))
                {
                    throw new ValderiaException(message);
                }
            }

            // Runs before any window exists, so Application.Current is ready with its resources;
            // it does nothing if an application is already present.
            PrepareApplication();
            this.cloudCode = cloudCode;
            this.officeNumberNames = officeNumberNames;
            this.accountClient = accountClient;
            if (this.accountClient == null)
            {
                // With no client passed in, one is built from the configured auth server token;
                // TryCreate and the public constructor always take this path.
                this.accountClient = new AccountClient(Config.Instance.AuthServerApiToken);
            }
        }

        /// <summary>
        /// Returns null when valid, otherwise the first failing message. Example: "000" trims to an
        /// empty string and is reported as a missing cloud code, while "0120" trims to "12" and
        /// passes.
        /// </summary>
        protected static string ValidateForCreate(string cloudCode, SortedDictionary<string, string> officeNumberNames)
        {
            if (string.IsNullOrWhiteSpace(cloudCode) || string.IsNullOrWhiteSpace(cloudCode.Trim('0')))
            {
                return Messages.Validation.Required("クラウドコード");
            }

            if (officeNumberNames == null)
            {
                return Messages.Validation.Required("伝送対象事業所");
            }

            // A non-null but empty map means no office is permitted for transmission, which gets
            // its own message rather than the required-field one.
            if (!officeNumberNames.Any())
            {
                return "スマート伝送の権限がありません。\r\n管理者へ確認して権限を付与してください。";
            }

            return null;
        }

        public void ShowClaimPage(IList<string> claimFilePaths)
        {
            // ValderiaException already carries a message meant for the user, so it is rethrown
            // unchanged after the window closes; anything else is logged and wrapped by
            // ThrowUnhandledException.
            try
            {
                if (IsAlreadyShown())
                {
                    return;
                }

                // The MainWindow is built before Login runs, so a failed or cancelled login closes
                // the main window instead of leaving it behind unshown.
                if (!ShowClaimPage(new MainWindow(), claimFilePaths))
                {
                    CloseMainWindow();
                }
            }
            catch (ValderiaException)
            {
                CloseMainWindow();
                throw;
            }
            catch (Exception ex)
            {
                ThrowUnhandledException(ex, "請求ファイル送信");
            }
        }

        protected bool ShowClaimPage(MainWindow window, IList<string> claimFilePaths)
        {
            if (!Login())
            {
                return false;
            }

            // Set after Login, because Login resets IsClaimMode to false; setting it earlier would
            // be lost.
            Session.IsClaimMode = true;
            // The file paths travel as the navigation's extra data for ClaimPage.
            window.NavigationService.Navigate(NavigationHelper.GetPackUri<ClaimPage>(), claimFilePaths);
            // Show returns at once, so the caller regains control while the window stays open.
            ShowModeless(window);
            return true;
        }

        public void ShowProgressPage()
        {
            try
            {
                if (IsAlreadyShown())
                {
                    return;
                }

                if (!ShowProgressPage(new MainWindow()))
                {
                    CloseMainWindow();
                }
            }
            catch (ValderiaException)
            {
                CloseMainWindow();
                throw;
            }
            catch (Exception ex)
            {
                ThrowUnhandledException(ex, "送信結果確認");
            }
        }

        protected bool ShowProgressPage(MainWindow window)
        {
            if (!Login())
            {
                return false;
            }

            // No extra data is passed, and IsClaimMode stays false as Login left it.
            window.NavigationService.Navigate(NavigationHelper.GetPackUri<ProgressPage>(), null);
            ShowModeless(window);
            return true;
        }

        public void RemindToClaim(DateTime reviewMonth)
        {
            // Same error handling as ShowClaimPage.
            try
            {
                if (IsAlreadyShown())
                {
                    return;
                }

                if (!Login())
                {
                    CloseMainWindow();
                    return;
                }

                var viewModel = new ClaimReminderWindowViewModel(reviewMonth);
                // Example: if every office reports IsSent, or the list is empty (All is true for
                // no items), no reminder appears and the main window is closed.
                if (viewModel.OfficeStatuses.All(o => o.IsSent))
                {
                    CloseMainWindow();
                    return;
                }

                var window = new ClaimReminderWindow(viewModel);
                // ShowDialog blocks until the reminder window closes.
                ShowModal(window);
            }
            catch (ValderiaException)
            {
                CloseMainWindow();
                throw;
            }
            catch (Exception ex)
            {
                ThrowUnhandledException(ex, "請求データ未送信確認");
            }
        }

        protected static void PrepareApplication()
        {
            // Returning early leaves an existing application, its shutdown mode and its resources
            // untouched.
            if (Application.Current != null)
            {
                return;
            }

            // With OnMainWindowClose, closing the main window shuts the whole WPF application
            // down.
            var application = new App
            {
                ShutdownMode = ShutdownMode.OnMainWindowClose
            };
            // Constructing the first Application sets Application.Current, which the following
            // lines rely on.
            Debug.Assert(Application.Current == application);

            // NOTE: アプリケーションコードで Windows 標準コントロールを使う事になる場合．
            System.Windows.Forms.Application.ApplicationExit -= FormApplicationExit; // NOTE: 多重登録を防止する.
            // When the hosting Windows Forms application exits, FormApplicationExit shuts the WPF
            // application down too.
            System.Windows.Forms.Application.ApplicationExit += FormApplicationExit;

            // The theme is merged before the standard dictionary, so on a duplicate key the
            // standard dictionary, merged later, wins.
            Application.Current.Resources.MergedDictionaries.Add(
                new ResourceDictionary { Source = new Uri(GetDesktopThemePackUriString()) });
            Application.Current.Resources.MergedDictionaries.Add(
                new ResourceDictionary { Source = new Uri(GetStandardDictionaryPackUriString()) });
        }

        /// <summary>
        /// Warns and brings a visible main window to the front, returning true so the caller stops;
        /// a hidden or missing main window counts as not shown.
        /// </summary>
        protected virtual bool IsAlreadyShown()
        {
            var window = ApplicationInfoService.MainWindow;
            if (window != null && window.Visibility == Visibility.Visible)
            {
                MessageBoxService.ShowWarning(ApplicationInfoService.ApplicationName + "はすでに起動されています。", null);
                window.Activate();
                return true;
            }

            return false;
        }

        protected virtual bool Login()
        {
            // These Session flags are reset on every attempt; claim mode stays cleared until
            // ShowClaimPage sets it after a successful login.
            Session.IsAutoLoginMode = true;
            Session.Unauthorized.SupportedOfficeNumberNames = officeNumberNames;
            Session.IsClaimMode = false;

            ValderiaAccount account = null;
            try
            {
                // The cloud code is the only lookup key sent to the authentication server.
                account = accountClient.GetValderiaAccount(new AccountParameter
                {
                    cloudcode = CloudCode,
                });

                // The authentication server can answer without raising an error yet give neither a
                // corporate ID nor a login ID; that case is treated like a failure and handed to
                // BackupAccountNeeded when a handler exists. With no handler, account stays as
                // returned and a null account is treated as a failed login below.
                if (account == null || (string.IsNullOrEmpty(account.valderiaHoujinId) && string.IsNullOrEmpty(account.valderiaLoginId)))
                {
                    // NOTE: 認証サーバーから期待する情報が帰ってこなかった時．
                    if (BackupAccountNeeded != null)
                    {
                        // GetBackupAccount returns a non-null account even when the handler sets
                        // no IDs; those empty values then reach the Session login.
                        account = GetBackupAccount(account);
                    }
                }
            }
            catch (Exception ex)
            {
                // Every exception is logged before the choice to fall back, rethrow or replace it.
                App.ErrorFileLogger.Write(ex);

                var accountException = ex as AccountException;
                // The fallback applies only to connection errors and system-failure account
                // errors, and only when a BackupAccountNeeded handler is attached.
                if (BackupAccountNeeded != null &&
                    (ex is HttpRequestException || accountException != null && accountException.IsSystemFailure))
                {
                    // NOTE: 認証サーバーへの接続が失敗した場合・システム障害が発生した場合．
                    account = GetBackupAccount(account);

                    if (account == null || (string.IsNullOrEmpty(account.valderiaHoujinId) && string.IsNullOrEmpty(account.valderiaLoginId)))
                    {
                        // A backup with neither ID rethrows the original exception with its stack
                        // trace kept.
                        throw;
                    }
                }
                else if (accountException != null && accountException.ResultCode == AccountResultCode.ValderiaIdErr)
                {
                    // An unknown account ID becomes the product-option message instead of the raw
                    // account error.
                    ThrowNoAccountException();
                }
                else
                {
                    throw;
                }
            }

            // Raised after an account is resolved and before the Session login; a handler that
            // sets Cancel makes Login return false without raising AccountLoginFailed.
            if (BeforeLogin != null)
            {
                var ea = new CancelEventArgs();
                BeforeLogin(this, ea);
                if (ea.Cancel)
                {
                    return false;
                }
            }

            // A null account skips the Session login and counts as a failure.
            var authorized = account == null ? null : Session.Unauthorized.Login(account.valderiaHoujinId, account.valderiaLoginId, account.valderiaHoujinPassword);
            if (authorized == null)
            {
                if (AccountLoginFailed != null)
                {
                    // With a null account the failure event gets empty arguments.
                    var ea = CreateAccountEventArgs(account);
                    AccountLoginFailed(this, ea);
                }

                return false;
            }

            if (AccountLoggedIn != null)
            {
                var ea = CreateAccountEventArgs(account);
                AccountLoggedIn(this, ea);
            }

            // The list refresh is not awaited and only a faulted task is logged, so Login returns
            // true before the lists finish loading.
            this.Session.RefreshListsAsync().ContinueWith(App.ErrorFileLogger.WriteTaskException, TaskContinuationOptions.OnlyOnFaulted);
            return true;
        }

        /// <summary>
        /// The password goes into the event arguments encrypted; GetBackupAccount decrypts whatever
        /// encrypted password a handler writes back.
        /// </summary>
        protected AccountEventArgs CreateAccountEventArgs(ValderiaAccount account)
        {
            if (account == null)
            {
                return new AccountEventArgs();
            }

            return new AccountEventArgs
            {
                CorpId = account.valderiaHoujinId,
                LoginId = account.valderiaLoginId,
                EncryptedPassword = ValderiaCryptoProvider.Encrypt(account.valderiaHoujinPassword),
            };
        }

        /// <summary>
        /// Needs a BackupAccountNeeded subscriber, which both callers check first. The handler gets
        /// the original account, possibly empty, and writes replacement IDs and an encrypted
        /// password into the same arguments.
        /// </summary>
        protected ValderiaAccount GetBackupAccount(ValderiaAccount originalAccount)
        {
            var ea = CreateAccountEventArgs(originalAccount);
            BackupAccountNeeded(this, ea);
            var backupAccount = new ValderiaAccount
            {
                valderiaHoujinId = ea.CorpId,
                valderiaLoginId = ea.LoginId,
            };
            // A null or empty encrypted password becomes an empty password instead of being
            // decrypted.
            backupAccount.valderiaHoujinPassword = string.IsNullOrEmpty(ea.EncryptedPassword) ?
                "" : ValderiaCryptoProvider.Decrypt(ea.EncryptedPassword);
            return backupAccount;
        }

        protected static void FormApplicationExit(object sender, EventArgs e)
        {
            ShutdownApplication();
        }

        protected static void ShowModeless(Window window)
        {
            // Lets the WPF window receive keyboard input properly while it is opened from a
            // Windows Forms message loop.
            ElementHost.EnableModelessKeyboardInterop(window);
            window.Show();
        }

        protected static void ShowModal(Window window)
        {
            ElementHost.EnableModelessKeyboardInterop(window);
            window.ShowDialog();
        }

        /// <summary>
        /// Builds a pack URI for the NormalColor theme XAML in the assembly holding ButtonChrome;
        /// First throws InvalidOperationException if no such resource path exists.
        /// </summary>
        protected static string GetDesktopThemePackUriString()
        {
            var assembly = typeof(Microsoft.Windows.Themes.ButtonChrome).Assembly;
            var path = ResourceUtility.GetResourceXamlPaths(assembly).First(p => p.EndsWith("NormalColor.xaml", StringComparison.OrdinalIgnoreCase));
            // The comma-space separators in FullName become bare commas, and the processor
            // architecture is appended to complete the assembly reference.
            return string.Format(
                "pack://application:,,,/{0},processorArchitecture={1};component/{2}",
                assembly.FullName.Replace(", ", ","),
                assembly.GetName().ProcessorArchitecture,
                path);
        }

        /// <summary>
        /// Same pattern for the executing assembly, referenced by simple name only.
        /// </summary>
        protected static string GetStandardDictionaryPackUriString()
        {
            var assembly = Assembly.GetExecutingAssembly();
            var path = ResourceUtility.GetResourceXamlPaths(assembly).First(p => p.EndsWith("StandardDictionary.xaml", StringComparison.OrdinalIgnoreCase));
            return string.Format(
                "pack://application:,,,/{0};component/{1}",
                assembly.GetName().Name,
                path);
        }

        /// <summary>
        /// Errors while closing are logged and swallowed, so a call from a catch block never
        /// replaces the exception being handled.
        /// </summary>
        protected virtual void CloseMainWindow()
        {
            try
            {
                var window = ApplicationInfoService.MainWindow;
                if (window != null)
                {
                    window.Close();
                }
            }
            catch (Exception ex)
            {
                App.ErrorFileLogger.Write(ex);
            }
        }

        protected void ThrowNoAccountException()
        {
            string productId = CloudCode;
            // Example: a cloud code of "12345678" becomes "1234-5678"; codes of four characters or
            // fewer stay unchanged.
            if (!string.IsNullOrEmpty(productId) && productId.Length > 4)
            {
                productId = productId.Insert(4, "-");
            }
            StringBuilder builder = new StringBuilder();
            builder.AppendLine("スマート伝送はファーストケアのオプション製品です。");
            builder.AppendLine("ご利用いただくには、別途お申込みが必要です。");
            builder.AppendLine("弊社営業部までお気軽にご連絡ください。");
            builder.AppendLine("\u3000\u3000\u3000\u3000\u3000\u3000営業部：０００-０００-００００");
            // Thrown as ValderiaException, so the public entry points close the window and pass
            // this message through unchanged.
            throw new ValderiaException(builder.ToString());
        }

        /// <summary>
        /// Always throws: it logs with the menu name and closes the main window. It then wraps the
        /// original exception in a ValderiaException whose message names the application and the
        /// menu, with a network note added for HttpRequestException.
        /// </summary>
        protected void ThrowUnhandledException(Exception ex, string menuName)
        {
            App.ErrorFileLogger.Write(ex, menuName);
            CloseMainWindow();

            StringBuilder builder = new StringBuilder();
            builder.AppendFormat("{0}の{1}でエラーが発生しました。",
                ApplicationInfoService.ApplicationName, menuName);

            if (ex is HttpRequestException)
            {
                builder.AppendLine();
                builder.Append("ネットワークのエラーです。");
            }

            throw new ValderiaException(builder.ToString(), ex);
        }
    }
}
