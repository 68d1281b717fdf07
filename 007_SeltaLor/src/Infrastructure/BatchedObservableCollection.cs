/*
 * Extends ObservableCollection with range add, range remove and a whole-list replace, plus
 * BatchedCollectionChanged, which reports each range change once. For ranges, per-item events
 * reach CollectionChanged through base.OnCollectionChanged, skipping the override, and one summary
 * event with all items goes to BatchedCollectionChanged. Single-item changes made through the
 * ordinary methods pass the override and reach both events. Each mutating method calls
 * CheckReentrancy first, so a change made from a collection-changed handler while several handlers
 * are attached throws InvalidOperationException.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Collections.Specialized;
using System.ComponentModel;
using System.Linq;

namespace SeltaLor.Infrastructure
{
    public class BatchedObservableCollection<T> : ObservableCollection<T>
    {
        /// <summary>
        /// Raised once per AddRange or RemoveRange with the list of affected items, and once for
        /// every change that passes through OnCollectionChanged.
        /// </summary>
        public event NotifyCollectionChangedEventHandler BatchedCollectionChanged;

        public void AddRange(IEnumerable<T> items)
        {
            if (items == null)
                throw new ArgumentNullException("items");

            CheckReentrancy();
            int startIndex = Items.Count;
            // Copying first reads the whole source before any change. A lazy query, or an
            // enumerable over this same collection, is therefore not read while items are added.
            var itemList = new List<T>(items);
            foreach (var item in itemList)
            {
                // Items is the inner list, so adding there raises nothing, and the notifications
                // are raised by hand for each item. With 3 existing items, adding a and b reports
                // Add at index 3 and then at index 4.
                Items.Add(item);

                OnPropertyChanged(new PropertyChangedEventArgs("Count"));
                OnPropertyChanged(new PropertyChangedEventArgs("Item[]"));
                // add はここに
                base.OnCollectionChanged(new NotifyCollectionChangedEventArgs(NotifyCollectionChangedAction.Add, item, Items.Count - 1));
            }

            // An empty range raises no batched event. The summary carries all added items and the
            // index of the first, which is 3 in the example above.
            if (itemList.Count > 0)
            {
                //addをためたコレクションの変更をbatchchangeに通知
                OnBatchCollectionChanged(new NotifyCollectionChangedEventArgs(NotifyCollectionChangedAction.Add, itemList, startIndex));
            }
        }

        public void AddRange(params T[] items)
        {
            if (items == null)
                throw new ArgumentNullException("items");

            // The cast selects the IEnumerable overload, so this params overload does not call
            // itself.
            this.AddRange((IEnumerable<T>)items);
        }


        private void OnBatchCollectionChanged(NotifyCollectionChangedEventArgs e)
        {
            // BlockReentrancy is held while handlers run, so a change made from a handler goes
            // through CheckReentrancy's check.
            if (BatchedCollectionChanged != null)
            {
                using (BlockReentrancy())
                {
                    BatchedCollectionChanged(this, e);
                }
            }
        }

        protected override void OnCollectionChanged(NotifyCollectionChangedEventArgs e)
        {
            // Changes raised through this override reach CollectionChanged first and then
            // BatchedCollectionChanged.
            base.OnCollectionChanged(e);
            OnBatchCollectionChanged(e);
        }

        public void RemoveRange(int index, int count)
        {
            if (index < 0)
            {
                throw new ArgumentOutOfRangeException("index");
            }
            if (count < 0)
            {
                throw new ArgumentOutOfRangeException("count");
            }
            // The range must lie inside the list: RemoveRange(3, 2) on 4 items throws
            // ArgumentException.
            if (index + count > this.Count)
            {
                throw new ArgumentException();
            }

            CheckReentrancy();
            var removedItems = new T[count];
            for (int i = 0; i < count; i++)
            {
                // Every pass removes at the same index because later items shift down.
                // RemoveRange(1, 2) on [a,b,c,d] removes b and then c, each reported as Remove at
                // index 1, and the batched event gets [b,c] at index 1.
                var item = this.Items[index];
                removedItems[i] = item;
                this.Items.RemoveAt(index);

                OnPropertyChanged(new PropertyChangedEventArgs("Count"));
                OnPropertyChanged(new PropertyChangedEventArgs("Item[]"));
                // remove はここに
                base.OnCollectionChanged(new NotifyCollectionChangedEventArgs(NotifyCollectionChangedAction.Remove, item, index));
            }

            // A count of 0 passes validation but raises no events.
            if (removedItems.Length > 0)
            {
                //removeをためたコレクションの変更をbatchchangeに通知
                OnBatchCollectionChanged(new NotifyCollectionChangedEventArgs(NotifyCollectionChangedAction.Remove, removedItems, index));
            }
        }

        public void Reset(IEnumerable<T> newItems)
        {
            CheckReentrancy();

            // Recorded before clearing, so that going from empty to empty raises no events.
            bool notify = this.Items.Count > 0;
            this.Items.Clear();

            if (newItems != null)
            {
                foreach (var newItem in newItems)
                {
                    this.Items.Add(newItem);
                }
            }

            // single reset notification
            if (notify || (newItems != null && newItems.Any()))
            {
                // The single Reset goes through the override, so both CollectionChanged and
                // BatchedCollectionChanged see it. Any enumerates newItems a second time, and a
                // null newItems only clears the list.
                OnPropertyChanged(new PropertyChangedEventArgs("Count"));
                OnPropertyChanged(new PropertyChangedEventArgs("Item[]"));
                OnCollectionChanged(new NotifyCollectionChangedEventArgs(NotifyCollectionChangedAction.Reset));
            }
        }
    }
}
