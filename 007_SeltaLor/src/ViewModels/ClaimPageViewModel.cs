using System;
using System.IO;
using System.Linq;
using System.Windows.Input;
using DalveRia.Json;
using DalveRia.Transmission;
using SeltaLor.Infrastructure;

namespace SeltaLor.ViewModels
{
    using Messages = global::SeltaLor.Infrastructure.Messages;

    /// <summary>
    /// 請求ファイル送信ページの ViewModel: ホストから渡された請求ファイルを事業所ごとにまとめて VALDERIA へ送ります。
    /// </summary>
    public class ClaimPageViewModel : ContainerViewModelBase
    {
        private readonly BatchedObservableCollection<ClaimFile> claimFiles = new BatchedObservableCollection<ClaimFile>();

        public ClaimPageViewModel()
        {
            SendCommand = new RelayCommand(Send, () => ClaimFiles.Any());
        }

        /// <summary>送信する請求ファイル。</summary>
        public BatchedObservableCollection<ClaimFile> ClaimFiles
        {
            get { return claimFiles; }
        }

        public ICommand SendCommand { get; protected set; }

        /// <summary>
        /// ファイル名と事業所番号を確かめ、事業所ごとに (1 回 ClaimParameter.MaxFileCount 件まで) 送ります。
        /// 1 件でも送れないファイルがあれば何も送りません。
        /// </summary>
        protected void Send()
        {
            var targets = ClaimFiles.Select(file =>
            {
                string officeId;
                var valid = file.ValidateOffice(Session.Offices, out officeId) && !file.HasErrors;
                return new { File = file, OfficeId = officeId, Valid = valid };
            }).ToList();

            if (targets.Any(t => !t.Valid))
            {
                MessageBoxService.ShowWarning(Messages.Validation.Invalid("請求ファイル"));
                return;
            }

            if (!Session.CanSendPlainFile && targets.Any(t => !string.Equals(Path.GetExtension(t.File.FilePath), ".dso", StringComparison.OrdinalIgnoreCase)))
            {
                MessageBoxService.ShowWarning(Messages.Validation.Cannot("送信", "暗号化されていないファイル"));
                return;
            }

            if (!MessageBoxService.ShowYesNo(Messages.Action.Confirm("請求ファイルを送信")))
            {
                return;
            }

            using (new UIBlocker(ApplicationInfoService.MainWindow))
            {
                var post = new ClaimPost();
                foreach (var office in targets.GroupBy(t => t.OfficeId))
                {
                    foreach (var chunk in office.Select((t, i) => new { t.File, i }).GroupBy(x => x.i / ClaimParameter.MaxFileCount))
                    {
                        var parameter = new ClaimParameter(Session.User.AccessToken, office.Key);
                        parameter.ClaimFileEntries.AddRange(chunk.Select(x => new ClaimFileEntry(x.File.FilePath)));
                        post.Send(parameter);
                    }
                }
            }

            ClaimFiles.Clear();
            MessageBoxService.ShowInformation(Messages.Action.Completed("請求ファイルの送信"));
        }
    }
}
