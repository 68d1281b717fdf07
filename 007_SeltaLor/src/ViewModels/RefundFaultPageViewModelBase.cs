/*
 * A shared base for pages that list records and filter them by month and refund status. It owns
 * the filter inputs, the count and amount totals and the month choice list. It also wires the load
 * and update commands to abstract methods that derived pages supply. Changing TargetMonth or
 * TargetStatus reruns the derived FilterList, which writes Count and the totals back here.
 */
using SeltaLor.Infrastructure;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Net.Http;
using System.Windows;
using System.Windows.Controls;
using System.Collections.Specialized;
using System.Windows.Input;
using System.Linq.Expressions;
using System.Windows.Threading;
using Microsoft.Win32;
using System.ComponentModel.DataAnnotations;
using DalveRia.Transmission;
using DalveRia.Json;

namespace SeltaLor.ViewModels {
    public abstract class RefundFaultPageViewModelBase
        : ContainerViewModelBase {

        #region binding-properties

        private BatchedObservableCollection<KeyValuePair<DateTime?, string>> targetMonthPairs;
        public BatchedObservableCollection<KeyValuePair<DateTime?, string>> TargetMonthPairs {
            get { return targetMonthPairs; }
            protected set {
                SetAndRaisePropertyChanged(ref targetMonthPairs, value);
            }
        }

        private DateTime? targetMonth;
        public DateTime? TargetMonth {
            get { return targetMonth; }
            set {
                // Only a real change refilters the list, and annotation validation runs in the
                // same call.
                if (SetAndRaisePropertyChangedAndValidateAnnotaions(ref targetMonth, value)) {
                    FilterList();
                }
            }
        }

        /// <summary>
        /// Written by the derived FilterList after each filter pass, together with the totals.
        /// </summary>
        private int count;
        public int Count {
            get { return count; }
            set {
                SetAndRaisePropertyChanged(ref count, value);
            }
        }

        private int sumAmount;
        public int SumAmount {
            get { return sumAmount; }
            set {
                SetAndRaisePropertyChanged(ref sumAmount, value);
            }
        }

        /// <summary>
        /// -1 is the "no status filter" value. Derived filters skip the status check for negative
        /// values, and GetRefundStatusesForFilter offers it as the blank first choice.
        /// </summary>
        private RefundStatus targetStatus = (RefundStatus)(-1);
        public RefundStatus TargetStatus {
            get { return targetStatus; }
            set {
                if (SetAndRaisePropertyChanged(ref targetStatus, value)) {
                    FilterList();
                }
            }
        }

        #endregion

        #region binding-commands

        public ICommand FillListCommand { get; protected set; }
        public ICommand UpdateCommand { get; protected set; }

        #endregion

        /// <summary>
        /// Binds the commands to the abstract load and update methods, so each derived page's
        /// overrides run when the commands fire.
        /// </summary>
        protected RefundFaultPageViewModelBase() {
            FillListCommand = new RelayCommand(FillList);
            UpdateCommand = new RelayCommand(Update);
        }

        public static OrderedDictionary GetRefundStatusesForFilter() {
            var od = new OrderedDictionary();
            // The -1 value goes first with an empty caption, so the filter choices open with a
            // blank "any status" entry. OrderedDictionary keeps insertion order.
            od.Add((RefundStatus)(-1), "");
            foreach (var item in RefundStatusExtensions.GetItems()) {
                od.Add(item, item.GetCaption());
            }
            return od;
        }

        /// <summary>
        /// AutoJudge (set by the server) is left out, so it cannot be chosen when editing a record.
        /// </summary>
        public static OrderedDictionary GetRefundStatusesForEdit() {
            var od = new OrderedDictionary();
            foreach (var item in
                RefundStatusExtensions.GetItems()
                .Where(s => s != RefundStatus.AutoJudge)) {
                od.Add(item, item.GetCaption());
            }
            return od;
        }

        protected void FillTargetMonthPairs(IEnumerable<DateTime?> months) {
            var pairs = new BatchedObservableCollection<KeyValuePair<DateTime?, string>>();
            // A leading null entry with an empty caption stands for "all months", which matches
            // the TargetMonth null check in derived filters.
            pairs.Add(new KeyValuePair<DateTime?, string>(null, ""));
            // OfType drops null months, Distinct removes repeats, and the rest are sorted
            // ascending. For example, the months March, null, January, March give null, January,
            // March.
            pairs.AddRange(
                from m in months.OfType<DateTime>().Distinct()
                orderby m
                select new KeyValuePair<DateTime?, string>(m, m.ToJapaneseMonthString()));
            // A new collection is assigned rather than the old one being edited, so bound views
            // see a single property change.
            TargetMonthPairs = pairs;
        }

        protected abstract void FillList();
        protected abstract void FilterList();
        protected abstract void Update();

    }

}
