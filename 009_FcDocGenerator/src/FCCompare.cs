/*
 * Orders DataRow objects by family-name furigana, then given-name furigana, for any caller that
 * takes an IComparer<object>. Compare builds a fixed-width key for each row with makeSortKey氏名,
 * which first normalises the family name through f_Adjustソート用_姓名. It then compares the two keys by
 * character code.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using FCLib.fc;

namespace FcDocGenerator
{
    class FCCompare : IComparer<Object>
    {
        /// <summary>
        /// Nulls sort before any row. Non-null arguments are cast to DataRow, so passing any other
        /// type throws InvalidCastException.
        /// </summary>
        public int Compare(object s1, object s2)
        {
            if (s1 == null && s2 == null)
            {
                return 0;
            }
            else if (s1 == null)
            {
                return -1;
            }
            else if (s2 == null)
            {
                return 1;
            }
            else
            {
                string xkey = makeSortKey氏名(((DataRow)s1)["姓_ﾌﾘｶﾞﾅ"].ToString(), ((DataRow)s1)["名_ﾌﾘｶﾞﾅ"].ToString());
                string ykey = makeSortKey氏名(((DataRow)s2)["姓_ﾌﾘｶﾞﾅ"].ToString(), ((DataRow)s2)["名_ﾌﾘｶﾞﾅ"].ToString());

                // Binary StrComp compares raw character codes, so after normalisation the kana
                // order follows hiragana code points.
                if (Microsoft.VisualBasic.Strings.StrComp(xkey, ykey, Microsoft.VisualBasic.CompareMethod.Binary) == 0)
                {
                    return 0;
                }
                else if (Microsoft.VisualBasic.Strings.StrComp(xkey, ykey, Microsoft.VisualBasic.CompareMethod.Binary) < 0)
                {
                    return -1;
                }
                else if (Microsoft.VisualBasic.Strings.StrComp(xkey, ykey, Microsoft.VisualBasic.CompareMethod.Binary) > 0)
                {
                    return 1;
                }
                return 0;
            }

        }

        /// <summary>
        /// Each part is padded or cut to exactly 50 characters, so the given name starts at the
        /// same position in every key and the family names are compared in full first.
        /// </summary>
        private string makeSortKey氏名(string i姓, string i名)
        {
            return
                //姓
                 //姓　文字調整（濁音を半角化してソートうまくいかないのを調整）
                FCCompare.f_Adjustソート用_姓名(i姓).PadRight(50).Substring(0, 50) + " " +
                //名
                (i名).PadRight(50).Substring(0, 50);
        }

        /// <summary>
        /// Converts to full-width, then katakana to hiragana. It prefixes 0 when the first
        /// character is in the kana list and 9 otherwise, so kana names sort ahead of empty or
        /// non-kana ones. For example ｶﾜﾀ becomes 0かわた, and an empty value becomes 9.
        /// </summary>
        public static string f_Adjustソート用_姓名(string i姓)
        {
            dynamic a_i姓 = Microsoft.VisualBasic.Strings.StrConv(Microsoft.VisualBasic.Strings.StrConv(i姓, Microsoft.VisualBasic.VbStrConv.Wide, 0), Microsoft.VisualBasic.VbStrConv.Hiragana, 0);
            dynamic return_val = "0";

            if (string.IsNullOrEmpty(a_i姓))
            {
                return_val = "9";
            }
            else if (-1 == "あぁいぃうぅえぇおぉかがきぎくぐけげこごさざしじすずせぜそぞただちぢつづってでとどなにぬねのはばぱひびぴふぶぷへべぺほぼぽまみむめもやゃゆゅよょらりるれろわをん".IndexOf(Microsoft.VisualBasic.Strings.Mid(a_i姓, 1, 1)))
            {
                return_val = "9";
            }
            return return_val + a_i姓;

        }

    }
}
