/*
 * View model for the refund management page. It loads the selected office's refund records from
 * the server, watches each record for edits, filters the page's default collection view by month
 * and status, and sends back only the edited records. FillList replaces the list, which clears the
 * set of edited records. It then hooks change handlers, rebuilds the month choices and applies the
 * filter. Any property change on a record marks it as edited, and Update then sends one request
 * per edited record.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Data;
using SeltaLor.Infrastructure;
using DalveRia.Json;

namespace SeltaLor.ViewModels
{
    using Messages = global::SeltaLor.Infrastructure.Messages;
    using UIBlocker = global::SeltaLor.Infrastructure.UIBlocker;

    public class RefundPageViewModel : RefundFaultPageViewModelBase
    {
        BatchedObservableCollection<HenreiKanriInfo> list;
        public BatchedObservableCollection<HenreiKanriInfo> List
        {
            get => list;
            set
            {
                // The edited-record set is cleared only when the helper reports a change and the
                // new list is not null, so edits tracked against a previous list are dropped
                // together with it.
                if (SetAndRaisePropertyChanged(ref list, value, "List"))
                {
                    if (value != null) dirtyHashSet.Clear();
                }
            }
        }

        /// <summary>
        /// A set, so a record edited many times is still sent only once by Update.
        /// </summary>
        readonly HashSet<HenreiKanriInfo> dirtyHashSet = new HashSet<HenreiKanriInfo>();

        public RefundPageViewModel()
        {
        }

        protected override void FillList()
        {
            var param = new RefundListParameter(Session.User.AccessToken, Session.SelectedOffice.Id)
                                        {
                                            hojin_id = "",
                                        };
            var post = new DalveRia.Transmission.RefundPost();

            var result = post.GetList(param);


            var loadedList = new BatchedObservableCollection<HenreiKanriInfo>();
            loadedList.AddRange(result.henrei_kanri_info_list);
            // The list is assigned before the handlers are attached, so clearing the edited set in
            // the setter cannot discard edits to the new records.
            List = loadedList;

            foreach (var item in List)
            {
                // After this point every property change on a loaded record counts as an edit.
                item.PropertyChanged += ItemPropertyChanged;
            }

            FillTargetMonthPairs();
            FilterList();
        }

        protected override void FilterList()
        {
            if (List == null)
                return;

            var view = (ListCollectionView)CollectionViewSource.GetDefaultView(List);

            // A record passes when it matches the target month (if one is set) and the target
            // status (if one is set).
            view.Filter = o =>
            {
                var info = (HenreiKanriInfo)o;
                if (TargetMonth.HasValue)
                {
                    if (info.shinsa_nengetsu != TargetMonth.Value.ToUnseparatedMonthString())
                        return false;
                }
                // A negative TargetStatus means no status filter; for example, -1 lets every
                // status through.
                if (TargetStatus >= 0)
                {
                    if (info.status != TargetStatus)
                        return false;
                }
                return true;
            };

            // Count and SumAmount are taken from the filtered view, so they describe only the
            // visible records. Records with a null amount add nothing to the sum.
            var filteredInfos = view.Cast<HenreiKanriInfo>();
            Count = filteredInfos.Count();
			SumAmount = filteredInfos.Sum(i => i.kingaku) ?? 0;
		}

        protected override void Update()
        {
            // With no edits, only an information message is shown and nothing is sent.
            if(!dirtyHashSet.Any())
            {
                MessageBoxService.ShowInformation(Messages.Validation.NotModified(), null);
                return;
            }

            var post = new DalveRia.Transmission.RefundPost();

            // The UI stays blocked until every request in the loop has finished.
            using (new UIBlocker(ApplicationInfoService.MainWindow))
                foreach(var info in dirtyHashSet)
                {
                    var param = new RefundUpdateParameter(Session.User.AccessToken, Session.SelectedOffice.Id)
                        {
                            target_table = info.target_table,
                            target_id = info.target_id,
                            status = info.status,
                            comment = info.comment,
                        };
                    post.Update(param);
                }

            // Reached only after every update call has returned, so an exception leaves the edited
            // set intact for another attempt.
            dirtyHashSet.Clear();

            MessageBoxService.ShowInformation(Messages.Action.Completed("登録"), null);
        }

        protected void FillTargetMonthPairs()
        {
            // Needs List to be non-null. Each record's month string is converted to a month and
            // passed to the base overload.
            FillTargetMonthPairs(List.Select(r => r.shinsa_nengetsu.ToMonth()));
        }

        void ItemPropertyChanged(object sender, System.ComponentModel.PropertyChangedEventArgs e)
        {
            // Marks the record as edited whichever property changed.
            dirtyHashSet.Add((HenreiKanriInfo)sender);
        }
    }
}
