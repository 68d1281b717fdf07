/*
 * Loads fault records for the selected office into a bindable list, filters them by month and
 * status while keeping totals, and sends the records the user edited back to the server. FillList
 * replaces List, which empties the edit set. It then subscribes to each item's changes, rebuilds
 * the month choices and refilters. Item change events fill dirtyHashSet, and Update empties it
 * with one server call per item.
 */
using SeltaLor.Infrastructure;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net.Http;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.ComponentModel;
using System.Linq.Expressions;
using System.Windows.Threading;
using Microsoft.Win32;
using System.ComponentModel.DataAnnotations;
using DalveRia.Transmission;
using DalveRia.Json;

namespace SeltaLor.ViewModels {
    public class FaultPageViewModel
        : RefundFaultPageViewModelBase {

        #region binding-properties

        private BatchedObservableCollection<KagoKanriInfo> list;
        public BatchedObservableCollection<KagoKanriInfo> List {
            get { return list; }
            set {
                // Assigning a new non-null list empties dirtyHashSet, so edits tracked on an
                // earlier list are not sent after a reload.
                if (SetAndRaisePropertyChanged(ref list, value)) {
                    if (value != null) {
                        dirtyHashSet.Clear();
                    }
                }
            }
        }

        private int sumUnit;
        public int SumUnit {
            get { return sumUnit; }
            set {
                SetAndRaisePropertyChanged(ref sumUnit, value);
            }
        }

        #endregion

        #region private

        /// <summary>
        /// Holds the items changed since the last load or the last completed Update. Because it is
        /// a set, an item edited several times is sent only once.
        /// </summary>
        private readonly HashSet<KagoKanriInfo> dirtyHashSet = new HashSet<KagoKanriInfo>();

        #endregion

        public FaultPageViewModel() {
        }

        protected override void FillList() {

            var parameter = new FaultListParameter(
                Session.User.AccessToken,
                Session.SelectedOffice.Id) {
                hojin_id = ""
            };
            var transmission = new FaultPost();
            var result = transmission.GetList(parameter);

            var value = new BatchedObservableCollection<KagoKanriInfo>();
            value.AddRange(result.kago_kanri_info_list);
            // List is assigned before the handlers are attached, so the setter clears the edit set
            // first and the loaded items are not counted as edits. FillTargetMonthPairs below
            // reads List, so it must come after this line.
            List = value;
            foreach (var item in List) {
                item.PropertyChanged += ItemPropertyChanged;
            }

            FillTargetMonthPairs();

            FilterList();

        }

        protected override void FilterList() {
            if (List == null) { return; }

            var collectionView = (ListCollectionView)CollectionViewSource.GetDefaultView(List);
            // Setting Filter replaces any earlier predicate on the shared default view. The Cast
            // below then enumerates only the items that pass it.
            collectionView.Filter = o => {
                var item = (KagoKanriInfo)o;
                if (TargetMonth != null) {
                    if (item.toriatsukai_nengetsu != TargetMonth.Value.ToUnseparatedMonthString()) {
                        return false;
                    }
                }
                // A negative TargetStatus is the blank "any status" choice, so the status check is
                // skipped.
                if (TargetStatus >= 0) {
                    if (item.status != TargetStatus) {
                        return false;
                    }
                }
                return true;
            };
            var filteredList = collectionView.Cast<KagoKanriInfo>().ToArray();
            Count = filteredList.Count();
            // Enumerable.Sum over nullable ints skips nulls and returns 0 for an empty sequence,
            // so the totals are 0 when nothing matches.
            SumUnit = filteredList.Sum(i => (int?)i.tanisu).GetValueOrDefault();
            SumAmount = filteredList.Sum(i => i.kingaku).GetValueOrDefault();

        }

        protected override void Update() {

            if (dirtyHashSet.Any() == false) {
                MessageBoxService.ShowInformation(Messages.Validation.NotModified());
                return;
            }

            var transmission = new FaultPost();
            // The window stays blocked while each item is posted in turn. If a post throws, the
            // blocker is still disposed, but the Clear below is skipped, so the edits stay pending
            // for the next Update.
            using (new UIBlocker(ApplicationInfoService.MainWindow)) {
                foreach (var item in dirtyHashSet) {
                    var parameter = new FaultUpdateParameter(
                        Session.User.AccessToken,
                        Session.SelectedOffice.Id) {
                        target_table = item.target_table,
                        target_id = item.target_id,
                        status = item.status,
                        comment = item.comment
                    };
                    transmission.Update(parameter);
                }
            }
            dirtyHashSet.Clear();
            MessageBoxService.ShowInformation(Messages.Action.Completed("登録"));

        }

        /// <summary>
        /// Needs List to be loaded, because a null List would throw here.
        /// </summary>
        protected void FillTargetMonthPairs() {
            FillTargetMonthPairs(
                List.Select(r => r.toriatsukai_nengetsu.ToMonth()));
        }

        /// <summary>
        /// Any property change on an item marks it for sending, not only a change to status or
        /// comment.
        /// </summary>
        private void ItemPropertyChanged(object sender, PropertyChangedEventArgs e) {
            dirtyHashSet.Add((KagoKanriInfo)sender);
        }

    }

}
