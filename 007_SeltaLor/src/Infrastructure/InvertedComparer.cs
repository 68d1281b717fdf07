/*
 * Reverses a comparer by swapping its arguments: with the default int comparer, Compare(1, 2)
 * becomes Compare(2, 1) = 1, so sorts come out descending. A null inner comparer is rejected in
 * the constructor.
 */
using System;
using System.Collections;
using System.Collections.Generic;

namespace SeltaLor.Infrastructure
{
    public sealed class InvertedComparer<T> : IComparer<T> {
        private readonly IComparer<T> originalComparer;
        public InvertedComparer(IComparer<T> originalComparer)
        {
            if (originalComparer == null)
            {
                throw new ArgumentNullException("originalComparer");
            }
            this.originalComparer = originalComparer;  
        }

        public int Compare(T x, T y)
        {
            return originalComparer.Compare(y, x);
        }
    }


}
