/*
 * Keeps the main menu's state in step with the session. FunctionsVisibility is worked out from the
 * session's claim mode and authorization, both at construction and again on each NavigatedCommand.
 * RefundFunctionVisibility is read from FunctionsVisibility plus a config flag. PrepareForPage
 * sets the three enablement flags from session data, and the office, logout and quit commands read
 * those flags as their CanExecute predicates. Quit either closes the main window or shuts the
 * application down, depending on auto-login mode.
 */
using System.Windows;
using System.Windows.Input;
using System.Runtime.CompilerServices;
using System.Xaml;
using static SeltaLor.Infrastructure.Messages;
using SeltaLor.Views;
using SeltaLor.Infrastructure;
using DalveRia;

namespace SeltaLor.ViewModels
{
    /// <summary>
    /// メイン画面のViewModelです。
    /// </summary>
    public class MainMenuViewModel : ContainerViewModelBase
    {
        #region メニューボタン表示有無
        /// <summary>
        /// 機能ボタンの表示状態です。
        /// </summary>
        public Visibility FunctionsVisibility
        {
            get { return functionsVisibility; }
            set
            {
                // RefundFunctionVisibility has no setter and is derived from this value, so
                // bindings are told to re-read it only when this assignment reports a change.
                if (SetAndRaisePropertyChanged(ref functionsVisibility, value))
                    RaisePropertyChanged(() => RefundFunctionVisibility);
            }
        }
        private Visibility functionsVisibility;

        /// <summary>
        /// [設定と操作]ページの[戻し請求書発行機能]の表示状態です。
        /// </summary>
        public virtual Visibility RefundFunctionVisibility
        {
            get
            {
                // When the functions are not Visible (Hidden, as SetMenuButtonVisibility sets it),
                // the refund function takes the same value and disappears with the rest.
                if (FunctionsVisibility != Visibility.Visible) return FunctionsVisibility;

                // 設定ファイルの指定で[常時表示]している場合には表示します。
                if (Config.Instance.ForceRefundEnabled)
                    return Visibility.Visible;

                // Functions are visible but the config flag is off, so it is Collapsed, which
                // frees its layout space, unlike Hidden.
                return Visibility.Collapsed;
            }
        }
        #endregion

        #region ボタン活性制御プロパティ
        /// <summary>
        /// 事業所選択を実行できるか否かを識別する値を取得または設定します。
        /// </summary>
        /// <value>事業所選択を実行できる時には<c>true</c>、実行しない時には<c>false</c>。初期値は<c>true</c>。</value>
        public bool OfficeSelectable
        {
            get { return officeSelectable; }
            set { SetAndRaisePropertyChanged(ref officeSelectable, value); }
        }
        /// <summary>
        /// Starts as true so office selection is allowed until PrepareForPage reads the session's
        /// office count.
        /// </summary>
        private bool officeSelectable = true;

        /// <summary>
        /// ログアウトを実行できるか否かを識別する値を取得または設定します。
        /// </summary>
        /// <value>ログアウトを実行できる時には<c>true</c>、実行しない時には<c>false</c>。初期値は<c>false</c>。</value>
        public bool CanLogout
        {
            get { return canLogout; }
            set { SetAndRaisePropertyChanged(ref canLogout, value); }
        }
        /// <summary>
        /// Stays false until PrepareForPage runs, so logout is blocked on a page that was never
        /// prepared.
        /// </summary>
        private bool canLogout = false;

        /// <summary>
        /// システムを終了できるか否かを識別する値を取得または設定します。
        /// </summary>
        /// <value>システムを終了できる時には<c>true</c>、できない時には<c>false</c>。初期値は<c>false</c>。</value>
        public bool CanQuit
        {
            get { return canQuit; }
            set { SetAndRaisePropertyChanged(ref canQuit, value); }
        }
        private bool canQuit = false;
        #endregion

        #region コマンド
        /// <summary>
        /// ナビゲーション完了時に発行するコマンドを取得または設定します。
        /// </summary>
        public ICommand NavigatedCommand
        {
            get { return this.navigatedCommand; }
            protected set { this.navigatedCommand = value; }
        }
        private ICommand navigatedCommand;

        /// <summary>
        /// 事業所選択を実行するコマンドを取得または設定します。
        /// </summary>
        public ICommand SelectOfficeCommand
        {
            get { return this.selectOfficeCommand; }
            protected set { this.selectOfficeCommand = value; }
        }
        private ICommand selectOfficeCommand;

        /// <summary>
        /// ログアウトを実行するコマンドを取得または設定します。
        /// </summary>
        public ICommand LogoutCommand
        {
            get { return this.logoutCommand; }
            protected set { this.logoutCommand = value; }
        }
        private ICommand logoutCommand;

        /// <summary>
        /// システムを終了するコマンドを取得または設定します。
        /// </summary>
        public ICommand QuitCommand
        {
            get { return this.quitCommand; }
            protected set { this.quitCommand = value; }
        }
        private ICommand quitCommand;
        #endregion

        #region コンストラクタ
        /// <summary>
        /// 新しいインスタンスを作成します。
        /// </summary>
        public MainMenuViewModel()
        {
            // Runs before the commands are built, so the first binding pass already sees
            // visibility derived from the current session.
            SetMenuButtonVisibility();

            // Each predicate reads its flag on every CanExecute query, so PrepareForPage changes
            // what the command allows without rebuilding it.
            SelectOfficeCommand = new RelayCommand<object>(SelectOffice, p => this.OfficeSelectable);
            LogoutCommand = new RelayCommand<object>(Logout, p => this.CanLogout);
            QuitCommand = new RelayCommand<object>(Quit, p => this.CanQuit);
            // After each navigation the visibility is worked out again, because login state or
            // claim mode may have changed on the new page.
            NavigatedCommand = new RelayCommand(ProcessNavigated);
        }
        #endregion

        #region メソッド
        /// <summary>
        /// 指定された画面を選択時に行えるメニュー操作を初期化します。
        /// </summary>
        /// <param name="pageCanLogout">ログアウトを実行できるページであることを示す値。</param>
        public void PrepareForPage(bool pageCanLogout)
        {
            // 事業所を複数持つ場合のみ、事業所選択を実行できる
            OfficeSelectable = Session.Offices?.Count > 1;

            // ログインしているページであり、且つ自動ログイン中ではない場合にログアウトを実行できる
            CanLogout = pageCanLogout && !Session.IsAutoLoginMode;

            // 自動ログイン中である場合のみ、システムを終了できる
            CanQuit = Session.IsAutoLoginMode;
        }

        /// <summary>
        /// Viewに紐づく画面においてNavigatedが発生した場合の処理を行います。
        /// </summary>
        protected void ProcessNavigated() { SetMenuButtonVisibility(); }

        /// <summary>
        /// メニューボタン表示・非表示をつかさどります。
        /// </summary>
        protected void SetMenuButtonVisibility()
        {
            // Example: claim mode off and authorized gives Visible, while either claim mode on or
            // not authorized gives Hidden, which in turn hides the refund function.
            FunctionsVisibility = !Session.IsClaimMode && Session.IsAuthorized
                ? Visibility.Visible
                : Visibility.Hidden;
        }

        /// <summary>
        /// 事業所選択ウィンドウを表示し、事業所を選択します。
        /// </summary>
        /// <param name="parameter">コマンドパラメータ。</param>
        protected void SelectOffice(object parameter)
        {
            // The dialog's result is not checked here.
            WindowDisplayService.ShowDialog(OfficeSelectionWindow.OfficeSelectionWindowKey);
        }

        /// <summary>
        /// ログアウトの処理を行います。
        /// </summary>
        /// <param name="parameter">コマンドパラメータ。</param>
        protected void Logout(object parameter)
        {
            bool logout = MessageBoxService.ShowYesNo(Action.Confirm("ログアウト"));
            // Answering No leaves the session untouched.
            if (!logout) return;

            // The session user is logged out before the login page is created and navigated to.
            Session.User.Logout();

            var page = new LoginPage();
            NavigationHelper.Navigate(page);
        }

        /// <summary>
        /// システムを終了します。
        /// </summary>
        /// <param name="parameter">コマンドパラメータ。</param>
        protected void Quit(object parameter)
        {
            // The prompt text is the application name with a fixed suffix passed to the confirm
            // message builder.
            bool confirmed = MessageBoxService.ShowYesNo(Action.Confirm(ApplicationInfoService.ApplicationName + "を終了"));
            if (!confirmed) return;

            if (Session.IsAutoLoginMode)
            {
                // 自動ログイン中である場合には、アプリケーションを終了させずにメインウィンドウを閉じる。
                // (アプリケーションを終了させると、コンテンツ管理サーバ通信ユーティリティ側で選択範囲ファイルなどを削除するため。)
                Application.Current.MainWindow.Close();
            }
            else
            {
                // Outside auto-login mode the whole application is shut down, not just the main
                // window.
                Application.Current.Shutdown();
            }
        }
        #endregion
    }
}
