/*
 * Holds login-wide state in one shared instance: the user object, the office list, the selected
 * office and a temporary work directory for each login. The constructor subscribes to the user's
 * LoggedIn and LoggedOut events. On login, the user's offices are copied into Offices, the first
 * office is selected unless auto-login mode is on, and the work directory is created. On logout,
 * Offices is cleared, which also clears SelectedOffice, and the directory is deleted. Selecting an
 * office with a different Id raises SelectedOfficeChanged, which main pages listen to.
 * RefreshIsSelected keeps each Office's selected flag in step with the selection.
 */
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Threading.Tasks;
using SeltaLor.Infrastructure;
using SeltaLor.Models;
using DalveRia.Json;
using DalveRia.Transmission;

namespace SeltaLor.ViewModels
{
    /// <summary>
    /// 認証・施設切替といった、アプリ全体で使う情報を管理します。
    /// </summary>
    public class Session : ValidatableViewModelBase
    {
        /// <summary>
        /// Created when the type is first used, so the constructor's event wiring is in place
        /// before any code reads Instance. The protected setter lets a derived type replace it.
        /// </summary>
        private static Session instance = new Session();

        /// <summary>
        /// The same object is exposed through both the User and Unauthorized properties. Its
        /// LoggedIn and LoggedOut events drive the office list and the work directory.
        /// </summary>
        private readonly User user = new User();

        private const string WorkDirectoryPrefix = "SeltaLor_";

        /// <summary>
        /// Protected, so other code reaches the session through Instance. The field is readonly, so
        /// the user event handlers are attached once for the life of the object.
        /// </summary>
        protected Session ()
        {
            this.CanSendPlainFile = true;
            this.user.LoggedIn += this.UserLoggedIn;
            this.user.LoggedOut += this.UserLoggedOut;
        }

        #region イベント

        /// <summary>
        /// SelectedOffice の施設が変わったときに発生します。
        /// </summary>
        public event EventHandler SelectedOfficeChanged;

        #endregion

        #region プロパティ

        /// <summary>
        /// アプリ全体で共有するインスタンスを取得・設定します。
        /// </summary>
        public static Session Instance
        {
            get { return instance; }
            protected set { instance = value; }
        }

        /// <summary>
        /// ログイン状態なら true を取得します。
        /// </summary>
        public bool IsAuthorized
        {
            get { return this.user.IsAuthorized; }
        }

        private string workDirectory;
        /// <summary>
        /// 作業用ディレクトリのフルパスを取得します。
        /// </summary>
        public string WorkDirectory
        {
            get { return this.workDirectory; }
            protected set { this.workDirectory = value; }
        }

        /// <summary>
        /// メール送信において、暗号化していないファイルを送れる場合に true となります。
        /// 既定値は true です。
        /// </summary>
        public bool CanSendPlainFile { get; set; }

        /// <summary>
        /// 認証済みユーザ情報を操作するクラスを取得します。
        /// シングルトンな内部変数を使用しています。
        /// </summary>
        public virtual IAuthorized User
        {
            get { return this.user; }
        }

        /// <summary>
        /// 認証を行う部分を取得します。
        /// シングルトンな内部変数を使用しています。
        /// </summary>
        public virtual IUnauthorized Unauthorized
        {
            get { return this.user; }
        }

        private BatchedObservableCollection<Office> offices;

        /// <summary>
        /// 施設の一覧を取得・設定します。
        /// 設定した場合に SelectedOffice が破棄されます。
        /// </summary>
        public BatchedObservableCollection<Office> Offices
        {
            get { return this.offices; }
            set
            {
                // SelectedOffice is cleared only when the helper reports a change. Assigning the
                // same collection again leaves the selection alone.
                if (this.SetAndRaisePropertyChangedAndValidateAnnotaions(ref this.offices, value))
                {
                    this.SelectedOffice = null;
                }
            }
        }

        private Office selectedOffice;

        /// <summary>
        /// 画面上で選択された施設情報を取得・設定します。
        /// 異なる施設が選択された場合に SelectedOfficeChanged イベントが発生します。
        /// 施設が選択されていない場合は null となります。
        /// </summary>
        public Office SelectedOffice
        {
            get
            {
                return this.selectedOffice;
            }

            set
            {
                // The previous Id is captured before the field is overwritten, so the event
                // decision compares Ids rather than objects. Replacing an Office with another
                // instance that has the same Id updates the property and the selection flags but
                // raises no SelectedOfficeChanged. Example: going from office A to null compares
                // A's Id with null, so the event is raised.
                string prevValueOfficeId = this.selectedOffice == null ? null : this.selectedOffice.Id;

                if (this.SetAndRaisePropertyChangedAndValidateAnnotaions(ref this.selectedOffice, value))
                {
                    // Runs whenever the stored reference changes, even when the Id is unchanged,
                    // so the IsSelected flags follow the current object.
                    this.RefreshIsSelected();

                    if (prevValueOfficeId != (value == null ? null : value.Id))
                    {
                        if (this.SelectedOfficeChanged != null)
                        {
                            this.SelectedOfficeChanged(this, EventArgs.Empty);
                        }
                    }
                }
            }
        }

        private ReadOnlyCollection<DateTime> progressTargetMonths;

        /// <summary>
        /// 引取作業進捗集計対象月を取得・設定します。
        /// </summary>
        public ReadOnlyCollection<DateTime> ProgressTargetMonths
        {
            get { return this.progressTargetMonths; }
            set { this.SetAndRaisePropertyChangedAndValidateAnnotaions(ref this.progressTargetMonths, value); }
        }

        private bool isAutoLoginMode;
        /// <summary>
        /// 保守端末IDが入力されているログイン画面から起動していたら true を取得・設定します。
        /// </summary>
        public bool IsAutoLoginMode
        {
            get { return this.isAutoLoginMode; }
            set { this.isAutoLoginMode = value; }
        }

        private bool isClaimMode;
        /// <summary>
        /// クレームモード時は true を取得・設定します。
        /// クレームモードに変更された際に SelectedOffice を破棄します。
        /// </summary>
        public virtual bool IsClaimMode
        {
            get { return this.isClaimMode; }

            set
            {
                // Only a change to true clears the selection. Switching back to false leaves
                // SelectedOffice as it is.
                if (this.SetAndRaisePropertyChanged(ref this.isClaimMode, value))
                {
                    if (value)
                    {
                        this.SelectedOffice = null;
                    }
                }
            }
        }
        #endregion

        /// <summary>
        /// 非同期で各種一覧情報を更新します。
        /// </summary>
        public async Task RefreshListsAsync()
        {
            // Walks every office, not just the selected one. For each office it awaits the notice,
            // progress and service-end refreshes one after another, so all calls run in sequence.
            // An exception from any call ends the loop and faults the returned task.
            foreach (var office in this.Offices)
            {
                var noticePost = new NoticePost();
                var noticeDataJson
                    = new NoticeRefreshParameter(this.User.AccessToken, office.Id);
                await noticePost.RefreshAsync(noticeDataJson).ConfigureAwait(continueOnCapturedContext: false);

                var progressPost = new ProgressPost();
                var progressDataJson
                    = new ProgressRefreshParameter(this.User.AccessToken, office.Id);
                await progressPost.RefreshAsync(progressDataJson).ConfigureAwait(continueOnCapturedContext: false);

                var serviceEndPost = new ServiceEndPost();
                var serviceEndDataJson
                    = new ServiceEndRefreshParameter(this.User.AccessToken, office.Id);
                await serviceEndPost.RefreshAsync(serviceEndDataJson).ConfigureAwait(continueOnCapturedContext: false);
            }
        }

        protected void RefreshIsSelected()
        {
            // Offices is null before login and after logout, so selection changes at those times
            // update no flags.
            if (this.Offices == null)
            {
                return;
            }

            foreach (var item in this.Offices)
            {
                item.SetIsSelected(item == this.SelectedOffice);
            }
        }

        /// <summary>
        /// A new collection instance is built, so the Offices setter sees a new reference and
        /// clears SelectedOffice before an office is picked. In auto-login mode no office is
        /// picked, so SelectedOffice stays null.
        /// </summary>
        private void UserLoggedIn(object sender, EventArgs eventArgs)
        {
            var newOffices = new BatchedObservableCollection<Office>();
            newOffices.AddRange(this.user.Offices);
            this.Offices = newOffices;

            if (!this.IsAutoLoginMode)
            {
                this.SelectedOffice = this.Offices.FirstOrDefault();
            }

            // Each login gets its own folder under the temp path, named with the SeltaLor_ prefix
            // plus a unique string.
            this.WorkDirectory
                = Path.Combine(Path.GetTempPath(), WorkDirectoryPrefix + FileUtility.BuildUniquePathString(false));
            // The directory is created on every login. Logout deletes it, and DownloadCsv and
            // DownloadPdf pass it to FileUtility.SaveOrOpenDownloadFile.
            Directory.CreateDirectory(this.WorkDirectory);
        }

        private void UserLoggedOut(object sender, EventArgs eventArgs)
        {
            // Going through the Offices setter also clears SelectedOffice, which raises
            // SelectedOfficeChanged if an office was selected.
            this.Offices = null;

            // WorkDirectory is not reset here, so it keeps the deleted path until the next login
            // assigns a new one.
            FileUtility.DeleteAsPossible(this.WorkDirectory);
        }
    }
}
