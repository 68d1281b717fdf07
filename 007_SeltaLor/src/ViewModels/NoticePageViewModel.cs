/*
 * Backs the notice page, which shows server-side notices five at a time with a detail pane and
 * attachment downloads. FillList is the hub: every paging command passes a page index to it, and
 * it reloads CurrentList, PagerCondition, CurrentPageIndex and LastReceivedAt together while the
 * main window is blocked. FillDetail turns the selected list item into CurrentDetail and fetches
 * the body only when needed. The download and save commands then read the notice number from
 * CurrentDetail. The refresh operations ask the server to refresh its notices or file lists and do
 * not themselves update the displayed list.
 */
using System;
using System.Linq;
using System.Threading.Tasks;
using System.Windows.Input;
using SeltaLor.Infrastructure;
using DalveRia.Json;
using DalveRia.Transmission;

namespace SeltaLor.ViewModels
{
    /// <summary>
    /// お知らせページのViewModelを表します。
    /// </summary>
    public class NoticePageViewModel : ContainerViewModelBase
    {
        /// <summary>
        /// ページサイズを` 5 `で取得します。
        /// </summary>
        private const int PageSize = 5;

        #region プロパティ

        private DateTime? lastReceivedAt;

        /// <summary>
        /// 最新受信日時を取得または設定します。
        /// </summary>
        public DateTime? LastReceivedAt
        {
            get { return this.lastReceivedAt; }
            set { this.SetAndRaisePropertyChanged(ref this.lastReceivedAt, value); }
        }

        private int currentPageIndex;

        /// <summary>
        /// 現在のページインデックスを取得または設定します。
        /// </summary>
        public int CurrentPageIndex
        {
            get { return this.currentPageIndex; }
            protected set { this.SetAndRaisePropertyChanged(ref this.currentPageIndex, value); }
        }

        private readonly BatchedObservableCollection<NoticeDetailResult> currentList
            = new BatchedObservableCollection<NoticeDetailResult>();

        /// <summary>
        /// 現在の一覧を表す<see cref="BatchedObservableCollection{T}" />を取得します。
        /// </summary>
        public BatchedObservableCollection<NoticeDetailResult> CurrentList
        {
            get { return this.currentList; }
        }

        private PagerCondition pagerCondition;

        /// <summary>
        /// ページ情報を取得または設定します。
        /// </summary>
        public PagerCondition PagerCondition
        {
            get { return this.pagerCondition; }
            set { this.SetAndRaisePropertyChanged(ref this.pagerCondition, value); }
        }

        private NoticeDetailResult currentListItem;

        /// <summary>
        /// 現在の一覧の項目を取得または設定します。
        /// </summary>
        public NoticeDetailResult CurrentListItem
        {
            get { return this.currentListItem; }
            set { if (this.SetAndRaisePropertyChanged(ref this.currentListItem, value)) { } }
        }

        private NoticeDetailResult currentDetail;

        /// <summary>
        /// 現在の詳細を取得または設定します。
        /// </summary>
        public NoticeDetailResult CurrentDetail
        {
            get { return this.currentDetail; }
            set { this.SetAndRaisePropertyChanged(ref this.currentDetail, value); }
        }

        private bool isFilling;

        /// <summary>
        /// 一覧の取得中かどうかを示す値を取得または設定します。
        /// </summary>
        public bool IsFilling
        {
            get { return this.isFilling; }
            set { this.SetAndRaisePropertyChanged(ref this.isFilling, value); }
        }

        #endregion

        #region コマンド

        #region ToggleModeCommand

        /// <summary>
        /// 一覧のモード切り替えを表す<see cref="ICommand" />を取得します。
        /// </summary>
        public ICommand ToggleModeCommand { get; protected set; }

        #endregion

        #region RefreshCommand

        /// <summary>
        /// 一覧と一覧最上行の要素を表す<see cref="ICommand" />を取得します。
        /// </summary>
        public ICommand RefreshCommand { get; protected set; }

        #endregion

        #region FillListFirstCommand

        /// <summary>
        /// 一覧の先頭へ移動する<see cref="ICommand" />を取得します。
        /// </summary>
        public ICommand FillListFirstCommand { get; protected set; }

        #endregion

        #region FillListPreviousCommand

        /// <summary>
        /// 一覧を前へ移動する<see cref="ICommand" />を取得します。
        /// </summary>
        public ICommand FillListPreviousCommand { get; protected set; }

        #endregion

        #region FillListNextCommand

        /// <summary>
        /// 一覧を次へ移動する<see cref="ICommand" />を取得します。
        /// </summary>
        public ICommand FillListNextCommand { get; protected set; }

        #endregion

        #region FillDetailCommand

        /// <summary>
        /// 現在の一覧項目から詳細を表示する<see cref="ICommand" />を取得します。
        /// </summary>
        public ICommand FillDetailCommand { get; protected set; }

        #endregion

        #region CopyTextCommand

        /// <summary>
        /// 指定した詳細の本文のクリップボードへコピーする<see cref="ICommand" />を取得します。
        /// </summary>
        public ICommand CopyTextCommand { get; protected set; }

        #endregion

        #region DownloadFileCommand

        /// <summary>
        /// 指定されたファイルをダウンロードする<see cref="ICommand" />を取得します。
        /// </summary>
        public ICommand DownloadFileCommand { get; protected set; }

        #endregion

        #region SaveFileCommand

        /// <summary>
        /// 指定されたファイルを保存する<see cref="ICommand" />を取得します。
        /// </summary>
        public ICommand SaveFileCommand { get; protected set; }

        #endregion

        #endregion

        #region コンストラクタ

        public NoticePageViewModel()
        {
            // -1 marks that no page has been loaded yet; FillList replaces it with the index it
            // actually fetched.
            this.CurrentPageIndex = -1;

            this.RefreshCommand = new RelayCommand<object>(this.Refresh);
            this.FillListFirstCommand = new RelayCommand<object>(this.FillListFirstAndRefresh);
            // The previous and next commands are enabled only once a pager condition from the
            // server exists and reports a previous or next page.
            this.FillListPreviousCommand = new RelayCommand<object>(this.FillListPrevious, this.CanFillListPrevious);
            this.FillListNextCommand = new RelayCommand<object>(this.FillListNext, this.CanFillListNext);
            this.FillDetailCommand = new RelayCommand(this.FillDetail);
            this.CopyTextCommand = new RelayCommand<object>(this.CopyText);
            this.DownloadFileCommand = new RelayCommand<object>(this.DownloadFile);
            this.SaveFileCommand = new RelayCommand<object>(this.SaveFile);
        }

        #endregion

        #region 内部メソッド

        #region コマンド用

        /// <summary>
        /// Reloads the first page and then blocks the calling thread with Wait until the
        /// server-side refresh finishes, so the list shown is the one fetched before that refresh.
        /// </summary>
        protected void Refresh(object parameterUnused)
        {
            this.FillListFirst(null);
            this.RefreshAsync().Wait();
        }

        /// <summary>
        /// お知らせをリフレッシュします。
        /// </summary>
        protected async Task RefreshAsync()
        {
            var parameter = new NoticeRefreshParameter(
                accessToken: this.Session.User.AccessToken,
                workPlaceId: this.Session.SelectedOffice.Id);
            var transmission = new NoticePost();
            // ConfigureAwait(false) lets the rest of this method resume without returning to the
            // caller's context, which matters because Refresh waits on this task synchronously.
            await transmission.RefreshAsync(parameter).ConfigureAwait(false);
        }

        protected void FillListFirst(object parameterUnused)
        {
            this.FillList(0);
        }

        protected void FillListFirstAndRefresh(object parameterUnused)
        {
            this.FillListFirst(parameterUnused);
            // Unlike Refresh, the refresh here is fire-and-forget; only a faulted task is handed
            // to the error logger.
            this.RefreshAsync().ContinueWith(App.ErrorFileLogger.WriteTaskException, TaskContinuationOptions.OnlyOnFaulted);
        }

        protected bool CanFillListPrevious(object parameterUnused)
        {
            return this.PagerCondition != null && this.PagerCondition.HasPrevious;
        }

        protected void FillListPrevious(object parameterUnused)
        {
            // From page 0 this asks for index -1, which FillList ignores, leaving the list
            // untouched.
            this.FillList(this.CurrentPageIndex - 1);
        }

        protected bool CanFillListNext(object parameterUnused)
        {
            return this.PagerCondition != null && this.PagerCondition.HasNext;
        }

        protected void FillListNext(object parameterUnused)
        {
            this.FillList(this.CurrentPageIndex + 1);
        }

        /// <summary>
        /// 指定したページインデックスでページ情報とページで使用する`お知らせ`結果を更新します。指定インデックスが負数の時は行いません。
        /// </summary>
        /// <param name="newPageIndex">変更するページインデックス</param>
        protected NoticeListResult FillList(int newPageIndex)
        {
            // A negative index returns null before the list is cleared, so the current page stays
            // on screen.
            if (newPageIndex < 0) { return null; }

            // The list is cleared before the office check, so with no usable office the page ends
            // up empty while PagerCondition and CurrentPageIndex keep their old values.
            this.CurrentList.Clear();

            // 取得可能なサーバーがないときは行わない
            if (this.Session.SelectedOffice == null || this.Session.SelectedOffice.IsEmpty) { return null; }

            // The offset is the page index times PageSize once a pager condition exists, so index
            // 2 gives offset 10; before the first successful fetch the offset is always 0,
            // whatever index is asked for.
            var parameter = new NoticeListParameter(
                accessToken: this.Session.User.AccessToken,
                workPlaceId: this.Session.SelectedOffice.Id)
            {
                offset = (this.PagerCondition == null ? 0 : PageSize) * newPageIndex,
            };
            NoticeListResult result;
            // IsFilling is true only while the request inside this block runs, because the
            // blocker's two callbacks set it and reset it.
            using (var blocker = new UIBlocker(
                ApplicationInfoService.MainWindow,
                () => this.IsFilling = true,
                () => this.IsFilling = false))
            {
                var transmission = new NoticePost();
                result = transmission.GetList(parameter);
                // The limit in the returned pager condition is overwritten with PageSize,
                // replacing whatever value the server sent.
                result.pager_condition.limit = PageSize;
            }

            // ファイル一覧のダウンロードが完了していないモノは都度更新する
            foreach (var item in result.oshirase_list.Where(o => o.DownloadIncompleted))
            {
                // Each notice whose file download is incomplete gets a file refresh request that
                // is started without being awaited; its outcome does not change the list built
                // here.
                this.RefreshFileAsync(item.oshirase_no).ConfigureAwait(false);
            }

            // Take(PageSize) caps the visible list at five items even if the server returns more.
            this.CurrentList.AddRange(result.oshirase_list.Take(PageSize));
            this.PagerCondition = result.pager_condition;
            this.CurrentPageIndex = newPageIndex;
            this.LastReceivedAt = result.GetLatestReceiveDateAsDateTime();
            // The selection is cleared after the list is replaced, so CurrentListItem never points
            // at an item of the previous page.
            this.CurrentListItem = null;
            return result;
        }

        protected void FillDetail()
        {
            // CurrentDetail is cleared first, so with no selection the detail pane ends up empty
            // rather than showing the previous notice.
            this.CurrentDetail = null;
            if (this.CurrentListItem == null) { return; }
            // 本文取得済みでダウンロードも完了していれば再取得しない
            if (!string.IsNullOrEmpty(this.CurrentListItem.oshirase_msg) && !this.CurrentListItem.DownloadIncompleted)
            {
                this.CurrentDetail = this.CurrentListItem;
                return;
            }

            // Otherwise the detail is fetched while the window is blocked. Its body, and its file
            // names once complete, are copied onto the list item itself.
            var parameter = new NoticeDetailParameter(
                accessToken: this.Session.User.AccessToken,
                workPlaceId: this.Session.SelectedOffice.Id)
            {
                oshirase_no = this.CurrentListItem.oshirase_no
            };
            NoticeDetailResult detailResult;
            using (new UIBlocker(ApplicationInfoService.MainWindow))
            {
                var transmission = new NoticePost();
                detailResult = transmission.GetDetail(parameter);

                this.CurrentListItem.oshirase_msg = detailResult.oshirase_msg;
                // File names are replaced only when the list item was incomplete and the fetched
                // detail is complete; an item that is still incomplete keeps its old file list.
                if (this.CurrentListItem.DownloadIncompleted)
                {
                    if (!detailResult.DownloadIncompleted)
                    {
                        // 全ての項目の出力が終わっていた時
                        this.CurrentListItem.file_names = detailResult.file_names;
                    }
                }
            }
            // CurrentDetail is set to the list item rather than the fetched result, so later
            // selections of the same item can use the cached body through the shortcut above.
            this.CurrentDetail = this.CurrentListItem;
        }

        /// <summary>
        /// 指定のお知らせのファイル情報を要求し、ファイルボタンのリストのみを更新します。
        /// </summary>
        /// <param name="oshiraseNo">取得するファイルリストのお知らせNo</param>
        protected async Task RefreshFileAsync(string oshiraseNo)
        {
            var parameter = new NoticeFileRefreshParameter(
                accessToken: this.Session.User.AccessToken,
                workPlaceId: this.Session.SelectedOffice.Id)
            {
                oshirase_no = oshiraseNo
            };
            var transmission = new NoticePost();
            // The server's response is awaited but not read; nothing in this view model is updated
            // from it.
            await transmission.RefreshFileAsync(parameter);
        }

        /// <summary>
        /// お知らせ本文をコピーします。
        /// </summary>
        /// <param name="parameter">コピーするパラメーター</param>
        protected void CopyText(object parameter)
        {
            // The parameter must be a NoticeDetailResult; any other type makes the cast throw, and
            // null fails when the message is read.
            var item = (NoticeDetailResult)parameter;
            ClipboardUtility.SetText(item.oshirase_msg);
        }

        /// <summary>
        /// ファイルをダウンロードし、保存を促します。
        /// </summary>
        /// <param name="parameter">表示するファイルボタンの項目</param>
        protected void DownloadFile(object parameter)
        {
            var fileName = (string)parameter;
            // The notice number comes from CurrentDetail, so a detail must first have been shown
            // through FillDetail; the command parameter supplies only the file name.
            var downloadParameter = new NoticeFileDownloadParameter(
                accessToken: this.Session.User.AccessToken,
                workPlaceId: this.Session.SelectedOffice.Id)
            {
                oshirase_no = this.CurrentDetail.oshirase_no,
                file_name = fileName
            };
            FileDownloadResult result;
            // ファイルダウンロードが終わるまでブロック
            using (new UIBlocker(ApplicationInfoService.MainWindow))
            {
                var transmission = new NoticePost();
                result = transmission.DownloadFile(downloadParameter);
            }

            // The downloaded stream is passed to the helper together with the session's work
            // directory, which is what distinguishes this from SaveFile.
            FileUtility.SaveOrOpenDownloadFile(result.ContentStream, result.FileName, this.Session.WorkDirectory);
        }

        /// <summary>
        /// ファイルをダウンロードし、単純保存を促します。
        /// </summary>
        /// <param name="parameter">表示するファイルボタンの項目</param>
        protected void SaveFile(object parameter)
        {
            var fileName = (string)parameter;
            var downloadParameter = new NoticeFileDownloadParameter(
                accessToken: this.Session.User.AccessToken,
                workPlaceId: this.Session.SelectedOffice.Id)
            {
                oshirase_no = this.CurrentDetail.oshirase_no,
                file_name = fileName
            };
            FileDownloadResult result;
            // ファイルダウンロードが終わるまでブロック
            using (new UIBlocker(ApplicationInfoService.MainWindow))
            {
                var transmission = new NoticePost();
                result = transmission.DownloadFile(downloadParameter);
            }

            // Same request as DownloadFile; only the final step differs, passing the stream to the
            // save helper with a null second argument and the all-files filter instead of the work
            // directory.
            FileUtility.SaveFileWithCompletionMessage(result.ContentStream, null, result.FileName, FileUtility.AllFilter);
        }

        #endregion

        #region 各プロパティ用リセットコマンド共通

        private string GetModeName(bool isBackNumber)
        {
            // Returns the back-number label when true and the new-arrivals label otherwise.
            return isBackNumber ? "バックナンバー" : "新着";
        }

        #endregion

        #endregion
    }
}
