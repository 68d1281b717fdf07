/*
 * Gives RefundStatus values a display caption read from their CaptionAttribute, and the full list
 * of values for pickers.
 */
using System.Linq;
using System.Reflection;

namespace DalveRia.Json
{
    /// <summary>
    /// 返戻状況ステータス拡張機能.
    /// </summary>
    public static class RefundStatusExtensions
    {
        /// <summary>
        /// 全アイテム.
        /// </summary>
        private static readonly RefundStatus[] items = (RefundStatus[])System.Enum.GetValues(typeof(RefundStatus));

        /// <summary>
            /// 返戻状況ステータスのキャプションを取得する.
            /// </summary>
            /// <param name="status">返戻状況ステータス.</param>
            /// <returns>キャプション.</returns>
        public static string GetCaption(this RefundStatus status)
        {
            // Finds the enum field by its name. An undefined numeric value turns into digits,
            // matches no member, and yields null.
            MemberInfo member = typeof(RefundStatus).GetMember(status.ToString()).FirstOrDefault();
            // Also null when the field has no CaptionAttribute.
            return member?.GetCustomAttributes<CaptionAttribute>().Select(a => a.Caption).FirstOrDefault();
        }

        /// <summary>
            /// 返戻状況ステータスのリストを取得する.
            /// </summary>
            /// <returns>返戻状況ステータスを格納したリスト.</returns>
        public static RefundStatus[] GetItems()
        {
            // Returns the same cached array, built once from Enum.GetValues, on every call.
            return items;
        }
    }
}
