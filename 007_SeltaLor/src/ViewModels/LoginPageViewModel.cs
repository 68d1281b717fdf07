/*
 * Drives the login page: the constructor prefills the corporate and login IDs from saved settings
 * and binds LoginCommand to Login. Login validates the fields and signs in through the session
 * while blocking the window. On success it starts two background loads, the session lists and the
 * progress target months, and navigates to WelcomePage without waiting for either.
 * GetDefaultProgressTargetMonths reads the signed-in user's access token and selected office from
 * the session, so it only works after a successful login.
 */
using SeltaLor.Infrastructure;
using SeltaLor.Validation;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel.DataAnnotations;
using System.Linq;
using System.Threading.Tasks;
using DalveRia.Json;
using DalveRia.Transmission;

namespace SeltaLor.ViewModels
{
    /// <summary>
    /// ログインページのViewModelを表します。
    /// </summary>
    public class LoginPageViewModel : ContainerViewModelBase
    {
        #region ログインコマンド

        /// <summary>
        /// ログインを表す<see cref="System.Windows.Input.ICommand" />を取得します。
        /// </summary>
        public System.Windows.Input.ICommand LoginCommand { get; protected set; }

        #endregion

        #region プロパティ

        private string corpId;

        [Display(Name = "法人ID"), RequiredLocal]
        public string CorpId
        {
            get { return this.corpId; }
            set { this.SetAndRaisePropertyChangedAndValidateAnnotaions(ref this.corpId, value); }
        }

        private string loginId;

        [Display(Name = "ログインID"), RequiredLocal]
        public string LoginId
        {
            get { return this.loginId; }
            set { this.SetAndRaisePropertyChangedAndValidateAnnotaions(ref this.loginId, value); }
        }

        private string password;

        [RequiredLocal]
        public string Password
        {
            get { return this.password; }
            // Unlike CorpId and LoginId, the password goes through the plain setter rather than
            // the annotation-validating one used by those two properties.
            set { this.SetAndRaisePropertyChanged(ref this.password, value); }
        }

        private Uri welcomePage;

        /// <summary>
        /// ログイン後に遷移するページを取得または設定します。
        /// </summary>
        public Uri WelcomePage
        {
            get { return this.welcomePage; }
            set { this.SetAndRaisePropertyChanged(ref this.welcomePage, value); }
        }

        #endregion

        #region コンストラクタ

        public LoginPageViewModel()
        {
            this.LoginCommand = new RelayCommand(this.Login);

            // 前回のIDを読み込む
            this.CorpId = Properties.Settings.Default.CorpId;
            this.LoginId = Properties.Settings.Default.LoginId;
        }

        #endregion

        #region 内部メソッド

        protected void Login()
        {
            if (!this.ValidateObject()) { return; }

            SeltaLor.Models.IAuthorized result;
            // The sign-in call is synchronous, so the main window stays blocked for its whole
            // duration; a null result means the credentials were rejected.
            using (new UIBlocker(ApplicationInfoService.MainWindow))
            {
                result = this.Session.Unauthorized.Login(this.CorpId, this.LoginId, this.Password);
            }
            if (result == null)
            {
                MessageBoxService.ShowWarning(Messages.Validation.Invalid("IDまたはパスワード"));
                return;
            }

            // Both follow-up loads run unawaited; OnlyOnFaulted means the logger continuation runs
            // only when a load throws, and the navigation below does not wait for either to
            // finish.
            this.Session.RefreshListsAsync()
                .ContinueWith(App.ErrorFileLogger.WriteTaskException, TaskContinuationOptions.OnlyOnFaulted);

            this.GetDefaultProgressTargetMonths()
                .ContinueWith(App.ErrorFileLogger.WriteTaskException, TaskContinuationOptions.OnlyOnFaulted);

            NavigationHelper.Navigate(this.WelcomePage);
        }

        /// <summary>
        /// ユーザー情報に紐付く進捗の対象年月を取得します。
        /// </summary>
        protected async Task GetDefaultProgressTargetMonths()
        {
            // 非同期で取得し、取得後にセッションに保持する
            // （あまり重要な情報ではないため、ログイン処理を非同期としなくてよいようにした）
            var today = this.DateTimeService.GetToday();
            // The target month is normalised to the first day of the current month before being
            // formatted, so any day within a month produces the same request.
            var parameter = new ProgressOfficeListsParameter(
                accessToken: this.Session.User.AccessToken,
                workPlaceId: this.Session.SelectedOffice.Id)
            {
                shinsashori_nengetsu = new DateTime(today.Year, today.Month, 1).ToUnseparatedMonthString()
            };
            var transmission = new ProgressPost();
            var results = await transmission.GetOfficeListsAsync(parameter);
            var result = results.FirstOrDefault();
            if (result != null)
            {
                // Only the first office result is used; OfType<DateTime> keeps just the entries
                // whose ToMonth conversion yields a DateTime, and if no result comes back the
                // session value is left as it was.
                this.Session.ProgressTargetMonths = new ReadOnlyCollection<DateTime>(result.shinsa_nengetsu_list.Select(sn => sn.ToMonth()).OfType<DateTime>().ToArray());
            }
        }

        #endregion
    }
}
