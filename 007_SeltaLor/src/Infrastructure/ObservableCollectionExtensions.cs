/*
 * Extension methods that shrink or grow observable collections item by item. RemoveRange removes
 * given items one at a time, each raising its own change notification, while Resize trims a
 * BatchedObservableCollection from the end or pads it with default-constructed items until it
 * reaches the requested count.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace SeltaLor.Infrastructure
{
    /// <summary>
    /// System.Collections.ObjectModel.ObservableCollection クラスのための拡張メソッドを提供します。
    /// </summary>
    public static class ObservableCollectionExtensions
    {
        /// <summary>
        /// 指定したコレクションから、指定した要素を削除します。
        /// 削除された要素ごとにコレクション変更通知が発生します。
        /// </summary>
        /// <typeparam name="T">コレクションに含まれる要素の型。</typeparam>
        /// <param name="collection">対象のコレクション。</param>
        /// <param name="removingItems">削除する要素。</param>
        public static void RemoveRange<T>(this ObservableCollection<T> collection, IEnumerable<T> removingItems)
        {
            if (collection == null)
            {
                throw new ArgumentNullException("collection");
            }

            // The items are copied into an array first, so removingItems may be a query over this
            // same collection without being changed while it is being enumerated.
            foreach (var removingItem in removingItems.ToArray())
            {
                // Remove takes out only the first matching occurrence and ignores items that are
                // not present, so a value listed twice removes two copies.
                collection.Remove(removingItem);
            }
        }

        /// <summary>
        /// 指定したコレクションの要素数を、要素の追加または削除でリサイズします。
        /// 要素数が増えた場合は、新規インスタンスを生成して追加します。
        /// 要素数が減った場合は、指定したコレクションの指定要素数が残る位置より後の要素を削除します。
        /// </summary>
        /// <typeparam name="T">コレクションに含まれる要素の型。</typeparam>
        /// <param name="collection">対象のコレクション。</param>
        /// <param name="count">リサイズ後のコレクションの要素数。</param>
        public static void Resize<T>(this BatchedObservableCollection<T> collection, int count) where T : new()
        {
            if (count < collection.Count)
            {
                // With 5 items and count 3, RemoveRange(3, 2) drops the items at indexes 3 and 4.
                collection.RemoveRange(count, collection.Count - count);
            }
            else
            {
                // When count equals Count, this loop does not run; with 2 items and count 5, three
                // new T instances are appended.
                while (collection.Count < count)
                {
                    collection.Add(new T());
                }
            }
        }
    }
}
