/*
 * Provides Reverse extension methods that wrap an IComparer or IComparer<T> in a comparer with the
 * opposite order, for example to sort descending with an existing ascending comparer.
 * InvertedComparer does this for the non-generic interface by passing the two arguments to the
 * wrapped comparer in swapped order.
 */
using System;
using System.Collections;
using System.Collections.Generic;

namespace SeltaLor.Infrastructure
{
    /// <summary>
    /// IComparerやIComparer&lt;T&gt;の拡張メソッドです
    /// </summary>
    public static class ComparerExtensions
    {
        /// <summary>
        /// IComparerの比較の順序を逆順にしたものを取得します。
        /// </summary>
        /// <param name="comparer">逆順にするIComparerオブジェクト</param>
        /// <returns>IComparerの比較の順序を逆順にしたもの</returns>
        public static IComparer Reverse(this IComparer comparer)
        {
            if (comparer == null)
                throw new ArgumentNullException("comparer");

            // Null was rejected above, so the wrapper's own null check does not fire on this path.
            return new InvertedComparer(comparer);
        }

        /// <summary>
        /// IComparer&lt;T>の比較の順序を逆順にしたものを取得します。
        /// </summary>
        /// <typeparam name="T">比較するオブジェクトの型</typeparam>
        /// <param name="comparer">逆順にするIComparer&lt;T>オブジェクト</param>
        /// <returns>IComparer&lt;T>の比較の順序を逆順にしたもの</returns>
        public static IComparer<T> Reverse<T>(this IComparer<T> comparer)
        {
            if (comparer == null)
                throw new ArgumentNullException("comparer");

            // The generic case is wrapped in InvertedComparer<T>.
            return new InvertedComparer<T>(comparer);
        }
    }

    #region InvertedComparer

    /// <summary>
    /// IComparerの比較順序を逆にする為のクラスです
    /// </summary>
    public sealed class InvertedComparer : IComparer
    {
        /// <summary>
        /// The wrapped comparer; it is set once at construction and is never null.
        /// </summary>
        private readonly IComparer originalComparer;

        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="originalComparer">比較順序を逆にする元になるIComparerオブジェクト</param>
        public InvertedComparer(IComparer originalComparer)
        {
            if (originalComparer == null)
                throw new ArgumentNullException("originalComparer");

            this.originalComparer = originalComparer;
        }

        /// <summary>
        /// Compare メソッド
        /// </summary>
        /// <param name="x">比較対象のオブジェクト</param>
        /// <param name="y">比較対象のオブジェクト</param>
        /// <returns>比較結果情報</returns>
        public int Compare(object x, object y)
        {
            // If the original gives Compare(1, 2) = -1, this calls Compare(2, 1) and returns 1.
            // Swapping the arguments instead of negating the result stays correct even when the
            // original returns int.MinValue, whose negation overflows.
            return this.originalComparer.Compare(y, x);
        }
    }
    #endregion
}
