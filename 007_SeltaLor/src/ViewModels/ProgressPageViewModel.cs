using System;
using System.Linq;
using System.Windows.Input;
using DalveRia.Json;
using DalveRia.Transmission;
using SeltaLor.Infrastructure;

namespace SeltaLor.ViewModels
{
    /// <summary>
    /// 送信結果確認ページの ViewModel: 選択中の事業所と審査年月の送信状況・審査結果・支払結果を読み、
    /// 月のコントロール (<see cref="ProgressMonthControlViewModel"/>) に渡します。
    /// 事業所を選んでいないとき (ホストから開いたとき) は法人の全事業所の送信状況を示し、そこから事業所を選べます。
    /// </summary>
    public class ProgressPageViewModel : ContainerViewModelBase
    {
        private string[] targetMonths;
        private string selectedMonth;
        private ProgressCorpClaimListResult corpClaimList;

        public ProgressPageViewModel()
        {
            FillCommand = new RelayCommand<object>(Fill, p => Session.IsAuthorized);
            SelectOfficeCommand = new RelayCommand<JigyoshoSoshinRecordInfo>(SelectOffice);
            MonthControl = new ProgressMonthControlViewModel();
            // 取消の後やタブを替えた後の読み直しもこのコマンドで行う
            MonthControl.SetRefillCommand(FillCommand);
        }

        public ProgressMonthControlViewModel MonthControl { get; }

        /// <summary>選べる審査年月 (yyyyMM)。</summary>
        public string[] TargetMonths
        {
            get { return targetMonths; }
            protected set { SetAndRaisePropertyChanged(ref targetMonths, value); }
        }

        /// <summary>表示する審査年月 (yyyyMM)。変えると読み直します。</summary>
        public string SelectedMonth
        {
            get { return selectedMonth; }
            set
            {
                if (SetAndRaisePropertyChanged(ref selectedMonth, value) && value != null && FillCommand.CanExecute(null))
                {
                    FillCommand.Execute(null);
                }
            }
        }

        /// <summary>法人の全事業所の送信状況 (事業所を選んでいないとき)。</summary>
        public ProgressCorpClaimListResult CorpClaimList
        {
            get { return corpClaimList; }
            protected set
            {
                if (SetAndRaisePropertyChanged(ref corpClaimList, value)) RaisePropertyChanged(nameof(IsCorpView));
            }
        }

        public bool IsCorpView
        {
            get { return CorpClaimList != null; }
        }

        public ICommand FillCommand { get; protected set; }

        public ICommand SelectOfficeCommand { get; protected set; }

        protected void Fill(object parameter)
        {
            var month = SelectedMonth ?? DateTimeService.GetToday().ToUnseparatedMonthString();
            var office = Session.SelectedOffice;
            var post = new ProgressPost();

            if (office == null || office.IsEmpty)
            {
                using (new UIBlocker(ApplicationInfoService.MainWindow))
                {
                    CorpClaimList = post.GetCorpClaimList(new ProgressCorpClaimListParameter(Session.User.AccessToken) { hojin_id = "", shinsashori_nengetsu = month });
                }
                TargetMonths = CorpClaimList.shinsa_nengetsu_list;
                selectedMonth = month;
                RaisePropertyChanged(nameof(SelectedMonth));
                MonthControl.ProgressResult = null;
                return;
            }
            CorpClaimList = null;

            ProgressResult progressResult;
            using (new UIBlocker(ApplicationInfoService.MainWindow))
            {
                var officeResult = post.GetOfficeLists(new ProgressOfficeListsParameter(Session.User.AccessToken, office.Id) { shinsashori_nengetsu = month }).FirstOrDefault()
                    ?? new ProgressOfficeListsResult { hyoji_shinsa_nengetsu = month, shinsa_nengetsu_list = new[] { month } };
                var review = post.GetCorpReviewList(new ProgressCorpReviewListParameter(Session.User.AccessToken) { hojin_id = "", shinsashori_nengetsu = month });
                var payment = post.GetCorpPaymentList(new ProgressCorpPaymentListParameter(Session.User.AccessToken) { hojin_id = "", shinsashori_nengetsu = month });
                progressResult = new ProgressResult(
                    officeResult,
                    review?.jigyosho_shinsakekka_record_info_list?.FirstOrDefault(r => r.jigyosho_id == office.Id),
                    payment?.jigyosho_shiharai_record_info_list?.FirstOrDefault(r => r.jigyosho_id == office.Id));
            }

            TargetMonths = progressResult.shinsa_nengetsu_list;
            selectedMonth = month;
            RaisePropertyChanged(nameof(SelectedMonth));
            MonthControl.ProgressResult = progressResult;
        }

        /// <summary>一覧の事業所を選択中にします (ページは事業所の変更を受けて読み直します)。</summary>
        protected void SelectOffice(JigyoshoSoshinRecordInfo info)
        {
            Session.SelectedOffice = Session.Offices.FirstOrDefault(o => o.Id == info.jigyosho_id);
        }
    }
}
