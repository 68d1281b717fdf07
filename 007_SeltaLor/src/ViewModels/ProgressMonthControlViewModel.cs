/*
 * Presents one progress result as two document summary lists (review and payment) and handles the
 * commands on its rows. Setting ProgressResult rebuilds both lists and refreshes ValderiaMapList.
 * The claim commands either navigate to a detail page or post a request with the session's token
 * and office, then hand any downloaded stream to FileUtility. Reloading works through a handshake
 * with the owner: it supplies the reload command through SetRefillCommand, StartChangingTab arms a
 * one-shot flag, and the next tab SelectionChanged (or a finished cancel) passes the tab index to
 * that command. The flag is then cleared.
 */
using SeltaLor.Infrastructure;
using static SeltaLor.Infrastructure.Messages;
using SeltaLor.Properties;
using SeltaLor.Views;
using DalveRia.Json;
using DalveRia.Transmission;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace SeltaLor.ViewModels
{
    /// <summary>
    /// 突合処理月選択コントロールのViewModelです。
    /// </summary>
    public class ProgressMonthControlViewModel : ContainerViewModelBase
    {
        public ProgressResult ProgressResult
        {
            get { return progressResult; }
            set
            {
                // Both follow-up steps run only when the value actually changed, so setting the
                // same result again neither rebuilds the lists nor raises notifications.
                if (SetAndRaisePropertyChanged(ref progressResult, value))
                {
                    RaisePropertyChanged(() => this.ValderiaMapList);
                    // The summary collections are derived from ProgressResult and are rebuilt here
                    // instead of being computed on read.
                    this.SetDocumentSummarySources();
                }
            }
        }
        private ProgressResult progressResult;

        public bool TitleVisible
        {
            get { return titleVisible; }
            set { SetAndRaisePropertyChanged(ref titleVisible, value); }
        }
        private bool titleVisible = true;

        /// <summary>
        /// Null when no result is set, thanks to the null-conditional access.
        /// </summary>
        public ValderiaMap[] ValderiaMapList { get { return this.ProgressResult?.valderia_map_list; } }

        public BatchedObservableCollection<DocumentSummaryInfo> ReviewDocumentSummaryInfos
        {
            get { return this.reviewDocumentSummaryInfos; }
            set { SetAndRaisePropertyChanged(ref reviewDocumentSummaryInfos, value); }
        }
        private BatchedObservableCollection<DocumentSummaryInfo> reviewDocumentSummaryInfos;

        public BatchedObservableCollection<DocumentSummaryInfo> PaymentDocumentSummaryInfos
        {
            get { return this.paymentDocumentSummaryInfos; }
            set { SetAndRaisePropertyChanged(ref paymentDocumentSummaryInfos, value); }
        }
        private BatchedObservableCollection<DocumentSummaryInfo> paymentDocumentSummaryInfos;
        #region コマンド
        public ICommand ShowClaimDetailCommand
        {
            get { return this.showClaimDetailCommand; }
            protected set { this.showClaimDetailCommand = value; }
        }
        private ICommand showClaimDetailCommand;

        public ICommand DownloadClaimFileCommand
        {
            get { return this.downloadClaimFileCommand; }
            protected set { this.downloadClaimFileCommand = value; }
        }
        private ICommand downloadClaimFileCommand;

        public ICommand CancelClaimCommand
        {
            get { return this.cancelClaimCommand; }
            protected set { this.cancelClaimCommand = value; }
        }
        private ICommand cancelClaimCommand;

        public ICommand ShowPreCheckCommand
        {
            get { return this.showPreCheckCommand; }
            protected set { this.showPreCheckCommand = value; }
        }
        private ICommand showPreCheckCommand;

        public ICommand DownloadErrorFileCommand
        {
            get { return this.downloadErrorFileCommand; }
            protected set { this.downloadErrorFileCommand = value; }
        }
        private ICommand downloadErrorFileCommand;

        public ICommand DownloadCsvCommand
        {
            get { return this.downloadCsvCommand; }
            protected set { this.downloadCsvCommand = value; }
        }
        private ICommand downloadCsvCommand;

        public ICommand DownloadPdfCommand
        {
            get { return this.downloadPdfCommand; }
            protected set { this.downloadPdfCommand = value; }
        }
        private ICommand downloadPdfCommand;

        public ICommand StartChangingTabCommand
        {
            get { return this.startChangingTabCommand; }
            protected set { this.startChangingTabCommand = value; }
        }
        private ICommand startChangingTabCommand;

        public ICommand RequireRefillCommand
        {
            get { return this.requireRefillCommand; }
            protected set { this.requireRefillCommand = value; }
        }
        private ICommand requireRefillCommand;
        #endregion


        #region フィールド
        /// <summary>
        /// Supplied by the owner through SetRefillCommand; while it is null, RequireRefill does
        /// nothing beyond clearing the flag.
        /// </summary>
        private ICommand refillCommand;
        /// <summary>
        /// One-shot flag: set by StartChangingTab and cleared by every call to RequireRefill(int),
        /// so one arming allows at most one refill.
        /// </summary>
        private bool changingTab = false;
        #endregion

        #region コンストラクタ
        /// <summary>
        /// 新しいインスタンスを作成します。
        /// </summary>
        public ProgressMonthControlViewModel()
        {
            this.ShowClaimDetailCommand = new RelayCommand<object>(ShowClaimDetail);
            this.DownloadClaimFileCommand = new RelayCommand<object>(DownloadClaimFile);
            this.CancelClaimCommand = new RelayCommand<object>(CancelClaim);
            this.ShowPreCheckCommand = new RelayCommand<object>(ShowPreCheck);
            this.DownloadErrorFileCommand = new RelayCommand<object>(DownloadErrorFile);
            this.DownloadCsvCommand = new RelayCommand<object>(DownloadCsv);
            this.DownloadPdfCommand = new RelayCommand<object>(DownloadPdf);
            this.StartChangingTabCommand = new RelayCommand(StartChangingTab);
            // Bound to a SelectionChanged event and receives its event args, which the overload
            // below turns into a tab index.
            this.RequireRefillCommand = new RelayCommand<SelectionChangedEventArgs>(RequireRefill);
        }
        #endregion

        /// <summary>
        /// The owner provides the command that reloads data; it is called with the selected tab
        /// index as its parameter.
        /// </summary>
        public void SetRefillCommand(ICommand command)
        {
            this.refillCommand = command;
        }

        #region データ取得
        protected void SetDocumentSummarySources()
        {
            // 再初期化する
            ReviewDocumentSummaryInfos = new BatchedObservableCollection<DocumentSummaryInfo>();
            // New collections replace the old ones through the setters, so bindings get a change
            // notification even when the result is null and the lists stay empty.
            PaymentDocumentSummaryInfos = new BatchedObservableCollection<DocumentSummaryInfo>();
            if (ProgressResult == null)
            {
                return;
            }

            // Each list is filled in one AddRange call from the summaries that ProgressResult
            // produces.
            ReviewDocumentSummaryInfos.AddRange(ProgressResult.GetReviewDocumentSummaries());
            PaymentDocumentSummaryInfos.AddRange(progressResult.GetPaymentDocumentSummaries());

        }
        #endregion
        #region コマンド入出

        /// <summary>
        /// 戻し請求書詳細情報画面を表示します。
        /// </summary>
        /// <param name="parameter">詳細情報を表示する戻し請求書ID.</param>
        protected void ShowClaimDetail(object parameter)
        {
            // Unboxing cast: the parameter must be a boxed int claim ID.
            int claimId = (int)parameter;

            NavigationHelper.Navigate(new ProgressClaimDetailPage(claimId));
        }

        /// <summary>
        /// 戻し請求書ファイルの展開を行います。
        /// </summary>
        /// <param name="parameter">ファイル表示処理を行う戻し請求書ID.</param>
        protected void DownloadClaimFile(object parameter)
        {
            int claimId = (int)parameter;

            // Same request shape as the other claim calls: the user's access token and the
            // selected office Id, plus the claim ID.
            var downloadParameter = new ProgressClaimDownloadParameter(this.Session.User.AccessToken, this.Session.SelectedOffice.Id)
            {
                kokuhoseikyu_data_id = claimId
            };

            FileDownloadResult downloadResult;
            using (var blocker = new UIBlocker(ApplicationInfoService.MainWindow))
            {
                var post = new ProgressPost();
                downloadResult = post.DownloadClaim(downloadParameter);
            }

            // The stream is handed over after the blocker is disposed; FileUtility saves or opens
            // it using the session's work directory.
            FileUtility.SaveOrOpenDownloadFile(downloadResult.ContentStream, downloadResult.FileName, Session.WorkDirectory);
        }

        /// <summary>
        /// 戻し請求書の取消要求を行います。
        /// </summary>
        /// <param name="parameter">取消要求を行う戻し請求書ID.</param>
        protected void CancelClaim(object parameter)
        {
            // The confirmation comes before the cast, so answering No returns without touching the
            // parameter.
            bool confirmed = MessageBoxService.ShowYesNo(Action.Confirm("請求の取消を要求"));
            if (!confirmed) return;

            int claimId = (int)parameter;
            var cancelParameter = new ProgressClaimCancelParameter(this.Session.User.AccessToken, this.Session.SelectedOffice.Id)
            {
                kokuhoseikyu_data_id = claimId
            };

            using (var blocker = new UIBlocker(ApplicationInfoService.MainWindow))
            {
                var post = new ProgressPost();
                // The call's return value, if any, is not used; success is assumed once the post
                // returns without throwing.
                post.CancelClaim(cancelParameter);
            }
            // The completion message is shown only after the blocker is released.
            MessageBoxService.ShowInformation(Action.Completed("取消要求"));

            // Tab index 0 is requested; the refill runs only while changingTab is set, so it is
            // set here so that the list is reloaded after the cancel.
            StartChangingTab();
            RequireRefill(0);
        }

        /// <summary>
        /// ファイル差異分析情報画面を表示します。
        /// </summary>
        /// <param name="parameter">ファイル差異分析情報を表示する戻し請求書ID.</param>
        protected void ShowPreCheck(object parameter)
        {
            int claimId = (int)parameter;

            NavigationHelper.Navigate(new ProgressPreCheckInfoPage(claimId));
        }

        /// <summary>
        /// エラーファイルの展開を行います。
        /// </summary>
        /// <param name="parameter">ファイル表示処理を行う戻し請求書ID.</param>
        protected void DownloadErrorFile(object parameter)
        {
            int claimId = (int)parameter;

            // Unlike the other claim requests, this parameter is built from the access token
            // alone, with no office Id.
            var downloadParameter = new ProgressErrorDownloadParameter(this.Session.User.AccessToken)
            {
                kokuhoseikyu_data_id = claimId
            };

            FileDownloadResult downloadResult;
            using (var blocker = new UIBlocker(ApplicationInfoService.MainWindow))
            {
                var post = new ProgressPost();
                downloadResult = post.DownloadError(downloadParameter);
            }

            FileUtility.SaveOrOpenDownloadFile(downloadResult.ContentStream, downloadResult.FileName, Session.WorkDirectory);
        }

        /// <summary>
        /// CSVファイルの展開を行います。
        /// </summary>
        /// <param name="parameter">ファイル表示処理を行う文書の概要.</param>
        protected void DownloadCsv(object parameter)
        {
            // The parameter must be a DocumentSummary, otherwise the cast throws.
            var documentSummary = (DocumentSummary)parameter;

            // The document kind and the notice document number together identify the CSV file
            // requested for the selected office.
            var downloadParameter = new ProgressDownloadCsvParameter(this.Session.User.AccessToken, this.Session.SelectedOffice.Id)
            {
                document_kind = documentSummary.document_kind,
                tsuchibunsho_number = documentSummary.tsuchibunsho_number,
            };

            FileDownloadResult downloadResult;
            using (new UIBlocker(ApplicationInfoService.MainWindow))
            {
                var post = new ProgressPost();
                downloadResult = post.DownloadCsv(downloadParameter);
            }

            FileUtility.SaveOrOpenDownloadFile(downloadResult.ContentStream, downloadResult.FileName, Session.WorkDirectory);
        }

        /// <summary>
        /// PDFファイルの展開を行います。
        /// </summary>
        /// <param name="parameter">ファイル表示処理を行う文書の概要.</param>
        protected void DownloadPdf(object parameter)
        {
            var documentSummary = (DocumentSummary)parameter;

            // Same identifying fields as the CSV request, sent through the PDF download call.
            var downloadParameter = new ProgressDownloadPdfParameter(this.Session.User.AccessToken, this.Session.SelectedOffice.Id)
            {
                document_kind = documentSummary.document_kind,
                tsuchibunsho_number = documentSummary.tsuchibunsho_number,
            };

            var post = new ProgressPost();
            var downloadResult = post.DownloadPdf(downloadParameter);
            // The returned stream and file name go through the same save-or-open helper as every
            // other download here.
            FileUtility.SaveOrOpenDownloadFile(downloadResult.ContentStream, downloadResult.FileName, Session.WorkDirectory);
        }

        #endregion

        /// <summary>
        /// Reached through StartChangingTabCommand and from CancelClaim; it only arms the flag and
        /// loads nothing itself.
        /// </summary>
        private void StartChangingTab()
        {
            this.changingTab = true;
        }

        protected void RequireRefill(SelectionChangedEventArgs args)
        {
            // SelectionChanged is a bubbling routed event, so a selection inside a nested list or
            // combo box also arrives here; its Source is not a TabControl, and it is ignored.
            var tabControl = args.Source as TabControl;
            if (tabControl == null) return;

            RequireRefill(tabControl.SelectedIndex);
        }

        protected void RequireRefill(int tabIndex)
        {
            // Selection changes that no StartChangingTab call came before, such as ones made in
            // code, cause no reload.
            if (!changingTab) return;

            try
            {
                // A missing command, or one that refuses to run, skips the reload, but the finally
                // block still clears the flag.
                if (this.refillCommand == null || !this.refillCommand.CanExecute(null))
                {
                    return;
                }

                // The zero-based tab index is the command parameter; for example, choosing the
                // second tab passes 1, and CancelClaim passes 0.
                this.refillCommand.Execute(tabIndex);
            }
            finally
            {
                // Cleared in finally, so the flag is reset even if the refill command throws.
                this.changingTab = false;
            }
        }
    }
}
