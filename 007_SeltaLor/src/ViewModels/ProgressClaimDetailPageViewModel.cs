/*
 * Shows one claim's details, fetched from the server by ClaimId, and lets the user download that
 * claim's file. FillCommand is enabled only for a positive ClaimId. It sends the user's access
 * token, the selected office and the ID, and stores the answer in DetailResult. Each new
 * DetailResult is also wrapped as DetailResults, a one-element array for list-style bindings.
 * DownloadClaimFile takes its ID from the command parameter, not from ClaimId.
 */
using SeltaLor.Infrastructure;
using static SeltaLor.Infrastructure.Messages;
using SeltaLor.Properties;
using DalveRia.Json;
using DalveRia.Transmission;

namespace SeltaLor.ViewModels
{
    public class ProgressClaimDetailPageViewModel : ContainerViewModelBase
    {
        public int ClaimId
        {
            get { return claimId; }
            set { SetAndRaisePropertyChanged(ref claimId, value); }
        }
        private int claimId;

        public ProgressClaimDetailResult DetailResult
        {
            get { return detailResult; }
            set
            {
                if (SetAndRaisePropertyChanged(ref detailResult, value))
                {
                    // A fresh one-element array is built on each change, so list bindings see a
                    // new instance; a null result gives an array holding one null element.
                    this.detailResults = new[] { DetailResult };
                    RaisePropertyChanged(() => DetailResults);
                }
            }
        }
        private ProgressClaimDetailResult detailResult;

        /// <summary>
        /// Null until DetailResult has been set at least once.
        /// </summary>
        public ProgressClaimDetailResult[] DetailResults { get { return this.detailResults; } }
        private ProgressClaimDetailResult[] detailResults;

        public ProgressClaimDetailPageViewModel()
        {
            this.FillCommand = new RelayCommand<object>(Fill, CanFill);
            this.DownloadClaimFileCommand = new RelayCommand<object>(DownloadClaimFile);
        }

        #region コマンド
        public System.Windows.Input.ICommand FillCommand
        {
            get { return this.fillCommand; }
            protected set { this.fillCommand = value; }
        }
        private System.Windows.Input.ICommand fillCommand;

        public System.Windows.Input.ICommand DownloadClaimFileCommand
        {
            get { return this.downloadClaimFileCommand; }
            protected set { this.downloadClaimFileCommand = value; }
        }
        private System.Windows.Input.ICommand downloadClaimFileCommand;

        #endregion

        #region コマンド実装

        protected bool CanFill(object parameter)
        {
            // The default 0 and any negative ID disable the command.
            return this.ClaimId > 0;
        }

        protected void Fill(object parameter)
        {
            // The request is scoped by the session user's access token and the selected office's
            // Id, with the claim ID set through the initializer.
            var commandParameter = new ProgressClaimDetailParameter(this.Session.User.AccessToken, this.Session.SelectedOffice.Id)
            {
                kokuhoseikyu_data_id = this.ClaimId
            };

            // The blocker is held only for the synchronous request and is disposed when the using
            // block ends, also when the post throws.
            using (var blocker = new UIBlocker(ApplicationInfoService.MainWindow))
            {
                var post = new ProgressPost();
                // Assigning through the property, not the field, also refreshes DetailResults.
                this.DetailResult = post.GetClaimDetail(commandParameter);
            }
        }

        /// <summary>
        /// 戻し請求書ファイルの展開を行います。
        /// </summary>
        /// <param name="parameter">ファイル表示処理を行う戻し請求書ID.</param>
        protected void DownloadClaimFile(object parameter)
        {
            // Unboxing cast: the parameter must be a boxed int, so a null or a different type
            // throws here.
            int claimId = (int)parameter;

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

            // The save-or-open step runs after the blocker is disposed, so any dialog it shows is
            // not covered by the block.
            FileUtility.SaveOrOpenDownloadFile(downloadResult.ContentStream, downloadResult.FileName, Session.WorkDirectory);
        }

        #endregion

    }
}
