using System.Windows.Input;
using DalveRia.Json;
using DalveRia.Transmission;
using SeltaLor.Infrastructure;

namespace SeltaLor.ViewModels
{
    /// <summary>
    /// 請求 1 件の事前チェック結果 (点検結果とエラーの一覧) を表示するページの ViewModel です。
    /// </summary>
    public class ProgressPreCheckInfoPageViewModel : ContainerViewModelBase
    {
        private int claimId;
        private ProgressPreCheckInfoResult result;

        public ProgressPreCheckInfoPageViewModel()
        {
            FillCommand = new RelayCommand<object>(Fill, p => ClaimId > 0);
        }

        public int ClaimId
        {
            get { return claimId; }
            set { SetAndRaisePropertyChanged(ref claimId, value); }
        }

        public ProgressPreCheckInfoResult Result
        {
            get { return result; }
            set { SetAndRaisePropertyChanged(ref result, value); }
        }

        public ICommand FillCommand { get; protected set; }

        protected void Fill(object parameter)
        {
            var preCheckParameter = new ProgressPreCheckInfoParameter(Session.User.AccessToken)
            {
                kokuhoseikyu_data_id = ClaimId
            };

            using (new UIBlocker(ApplicationInfoService.MainWindow))
            {
                Result = new ProgressPost().GetPreCheckInfo(preCheckParameter);
            }
        }
    }
}
