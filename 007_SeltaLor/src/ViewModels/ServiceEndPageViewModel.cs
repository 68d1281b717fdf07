/*
 * Drives the service-end page. It pages through a server-side list of ServiceCancelInfo rows for
 * the session's selected office, asks the server to refresh that list, and downloads a CSV or PDF
 * file for one row. Every command either calls FillList or builds a ServiceEndPost request from
 * Session.User.AccessToken and Session.SelectedOffice.Id. FillList is the only method that changes
 * CurrentPageIndex, PagerCondition and LastReceivedAt. The previous and next can-execute checks
 * read PagerCondition, which stays null until a first page has loaded.
 */
using SeltaLor.Infrastructure;
using DalveRia.Json;
using DalveRia.Transmission;
using System.Collections.Generic;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Input;

namespace SeltaLor.ViewModels
{
    /// <summary>
    /// サービス終了処理に関する部品、ボタン類の制御を行う ViewModel です。
    /// </summary>
    public class ServiceEndPageViewModel : ContainerViewModelBase
    {
        /// <summary>
        /// The collection instance is never replaced. FillList clears and refills it, so bindings
        /// to CurrentList keep pointing at the same object.
        /// </summary>
        private readonly BatchedObservableCollection<ServiceCancelInfo> currentList
            = new BatchedObservableCollection<ServiceCancelInfo>();

        public ServiceEndPageViewModel()
        {
            // Starts at -1 so no page counts as loaded. FillList(0), reached through the refresh
            // or first-page commands, is what first sets it to 0.
            this.CurrentPageIndex = -1;

            this.RefreshCommand = new RelayCommand<object>(this.Refresh);
            this.FillListFirstCommand = new RelayCommand<object>(this.FillListFirstAndRefresh);
            // Previous and next are the only commands with a can-execute check, and both depend on
            // the PagerCondition stored by the last successful FillList.
            this.FillListPreviousCommand = new RelayCommand<object>(this.FillListPrevious, this.CanFillListPrevious);
            this.FillListNextCommand = new RelayCommand<object>(this.FillListNext, this.CanFillListNext);
            this.DownloadCsvCommand = new RelayCommand<object>(this.DownloadCsv);
            this.DownloadPdfCommand = new RelayCommand<object>(this.DownloadPdf);
        }

        #region フィールド類
        /// <summary>
        /// Null until a list response has been received. After that, FillList sets it from each
        /// response.
        /// </summary>
        private System.DateTime? lastReceivedAt;

        /// <summary>
        /// サービス終了一覧の最終受信日時を取得・設定します。
        /// </summary>
        public System.DateTime? LastReceivedAt
        {
            get { return this.lastReceivedAt; }
            set { this.SetAndRaisePropertyChanged(ref this.lastReceivedAt, value, null); }
        }

        private int currentPageIndex;
        /// <summary>
        /// 現在のページ番号を取得・設定します。
        /// </summary>
        public int CurrentPageIndex
        {
            get { return this.currentPageIndex; }
            protected set
            {
                this.SetAndRaisePropertyChanged(ref this.currentPageIndex, value);
            }
        }
        /// <summary>
        /// 現在のページの一覧を取得します。
        /// </summary>
        public BatchedObservableCollection<ServiceCancelInfo> CurrentList
        {
            get { return this.currentList; }
        }

        private PagerCondition pagerCondition;
        /// <summary>
        /// ページング条件を取得・設定します。
        /// </summary>
        public PagerCondition PagerCondition
        {
            get { return this.pagerCondition; }
            set { this.SetAndRaisePropertyChanged(ref this.pagerCondition, value); }
        }

        private bool isFilling;
        /// <summary>
        /// 一覧を読み込み中ならば true 、そうでなければ false を取得・設定します。
        /// </summary>
        public bool IsFilling
        {
            get { return this.isFilling; }
            set { this.SetAndRaisePropertyChanged(ref this.isFilling, value); }
        }

        /// <summary>
        /// 更新ボタンで有効になるコマンドを取得・設定します。
        /// </summary>
        public ICommand RefreshCommand { get; protected set; }
        /// <summary>
        /// 先頭へボタンで有効になるコマンドを取得・設定します。
        /// </summary>
        public ICommand FillListFirstCommand { get; protected set; }
        /// <summary>
        /// 前へボタンで有効になるコマンドを取得・設定します。
        /// </summary>
        public ICommand FillListPreviousCommand { get; protected set; }
        /// <summary>
        /// 次へボタンで有効になるコマンドを取得・設定します。
        /// </summary>
        public ICommand FillListNextCommand { get; protected set; }
        /// <summary>
        /// csvダウンロードボタンで有効になるコマンドを取得・設定します。
        /// </summary>
        public ICommand DownloadCsvCommand { get; protected set; }
        /// <summary>
        /// pdfダウンロードボタンで有効になるコマンドを取得・設定します。
        /// </summary>
        public ICommand DownloadPdfCommand { get; protected set; }

        #endregion

        /// <summary>
        /// Loads page 0 synchronously, then runs the server refresh and blocks until it finishes.
        /// The rows shown are fetched before the refresh runs. Unlike FillListFirstAndRefresh, a
        /// failed refresh surfaces here as an AggregateException from Wait rather than going to the
        /// error log.
        /// </summary>
        protected void Refresh(object parameterUnused)
        {
            FillListFirst(null);
            this.RefreshAsync().Wait();
        }

        /// <summary>
        /// Only asks the server to refresh the selected office's service-end list. It does not
        /// touch CurrentList, so refreshed rows appear only on a later FillList.
        /// </summary>
        protected async Task RefreshAsync()
        {
            var dataJson = new ServiceEndRefreshParameter(
                this.Session.User.AccessToken,
                this.Session.SelectedOffice.Id);
            var refresher = new ServiceEndPost();
            await refresher.RefreshAsync(dataJson).ConfigureAwait(continueOnCapturedContext: false);

        }

        protected void FillListFirst(object parameterUnused)
        {
            this.FillList(0);
        }

        /// <summary>
        /// Fills page 0 synchronously, then starts the refresh without waiting. Only a faulted
        /// refresh task reaches the continuation, which hands it to
        /// App.ErrorFileLogger.WriteTaskException, so the caller never sees the error.
        /// </summary>
        protected void FillListFirstAndRefresh(object parameterUnused)
        {
            FillListFirst(parameterUnused);

            this.RefreshAsync()
                .ContinueWith(App.ErrorFileLogger.WriteTaskException,
                    TaskContinuationOptions.OnlyOnFaulted);
        }

        protected bool CanFillListPrevious(object parameterUnused)
        {
            // PagerCondition is null before any page has loaded, so this returns false until then.
            return this.PagerCondition != null && this.PagerCondition.HasPrevious;
        }

        protected void FillListPrevious(object parameterUnused)
        {
            // Example: on page 3 this requests page 2. From page 0 it would request -1, which
            // FillList ignores without changing anything.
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
        /// Fetches one page synchronously and returns the server response, or null for a negative
        /// index or when no office is selected. A negative index returns before anything changes. A
        /// missing office returns after CurrentList has been cleared, so CurrentPageIndex and
        /// PagerCondition keep their old values. The request offset is the previous response's
        /// limit times the page index: with limit 20, page 3 gives offset 60. Before any page has
        /// loaded, PagerCondition is null and the offset is 0 for every index.
        /// </summary>
        protected ServiceEndListResult FillList(int newPageIndex)
        {
            if (newPageIndex < 0)
            {
                return null;
            }

            this.CurrentList.Clear();

            // The list has already been cleared at this point, so having no office selected shows
            // an empty table.
            if (this.Session.SelectedOffice == null || this.Session.SelectedOffice.IsEmpty)
            {
                return null;
            }

            // JSON 送信用
            var listParameter
                = new ServiceEndListParameter(this.Session.User.AccessToken, this.Session.SelectedOffice.Id)
                {
                    offset = (this.PagerCondition == null ? 0 : this.PagerCondition.limit) * newPageIndex
                };

            ServiceEndListResult listResult;
            // The two lambdas passed to UIBlocker are the only code here that sets IsFilling. The
            // using scope covers just the GetList call, so the collection and pager updates below
            // run after the blocker has been disposed.
            using (
                var blocker = new UIBlocker(
                    ApplicationInfoService.MainWindow, () => { this.IsFilling = true; },
                    () => { this.IsFilling = false; }))
            {
                var listGetter = new ServiceEndPost();
                listResult = listGetter.GetList(listParameter);
            }

            // The rows are added in a single AddRange call on the batched collection.
            this.CurrentList.AddRange(listResult.service_cancel_info_list);

            // PagerCondition and CurrentPageIndex change only after a successful fetch. The limit
            // in this response is the one the next request's offset is computed from.
            this.PagerCondition = listResult.pager_condition;
            this.CurrentPageIndex = newPageIndex;

            this.LastReceivedAt = listResult.GetLatestReceiveDateAsDateTime();

            return listResult;
        }

        /// <summary>
        /// Builds a request from the clicked row, so the command parameter must be a
        /// ServiceCancelInfo. It downloads the CSV inside a UIBlocker, then passes the stream and
        /// file name to FileUtility.SaveOrOpenDownloadFile along with Session.WorkDirectory, the
        /// folder Session creates at each login.
        /// </summary>
        protected void DownloadCsv(object parameter)
        {
            var endInfo = (ServiceCancelInfo)parameter;

            var csvDataJson
                = ServiceEndDownloadCsvParameter.CreateFromEndInfo(
                    this.Session.User.AccessToken, this.Session.SelectedOffice.Id, endInfo);

            FileDownloadResult downloadResult;
            using (var blocker = new UIBlocker(ApplicationInfoService.MainWindow))
            {
                var csvGetter = new ServiceEndPost();
                downloadResult = csvGetter.DownloadCsv(csvDataJson);
            }
            FileUtility.SaveOrOpenDownloadFile(
                downloadResult.ContentStream, downloadResult.FileName, this.Session.WorkDirectory);
        }

        /// <summary>
        /// Follows the same flow as DownloadCsv, but uses the PDF parameter type and
        /// ServiceEndPost.DownloadPdf.
        /// </summary>
        protected void DownloadPdf(object parameter)
        {
            var endInfo = (ServiceCancelInfo)parameter;

            var pdfDataJson
                = ServiceEndDownloadPdfParameter.CreateFromEndInfo(
                    this.Session.User.AccessToken, this.Session.SelectedOffice.Id, endInfo);

            FileDownloadResult downloadResult;
            using (var blocker = new UIBlocker(ApplicationInfoService.MainWindow))
            {
                var pdfGetter = new ServiceEndPost();
                downloadResult = pdfGetter.DownloadPdf(pdfDataJson);
            }
            FileUtility.SaveOrOpenDownloadFile(
                downloadResult.ContentStream, downloadResult.FileName, this.Session.WorkDirectory);
        }
    }
}
