/*
 * Add(key, value) creates a list the first time a key is used and appends to it afterwards, so
 * each key's values stay in insertion order.
 */
using System.Collections.Generic;

namespace SeltaLor.Infrastructure
{
    /// <summary>
    /// 順序を保ったままKeyValueの配列（リスト）を扱う
    /// </summary>
    public class KeyValueList<TKey, TValue> : Dictionary<TKey, List<TValue>>
    {
        public void Add(TKey key, TValue value)
        {
            List<TValue> values;

            if (!this.TryGetValue(key, out values))
            {
                this[key] = values = new List<TValue>();
            }

            values.Add(value);
        }
    }
}
