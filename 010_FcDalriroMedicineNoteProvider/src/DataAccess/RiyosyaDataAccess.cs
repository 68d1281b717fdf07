/*
 * Reads one user's personal record from M_利用者_個人, looked up by PK_利用者, into a RiyosyaData. The
 * table name is used without any prefix. If nothing matches or the read fails, the object comes
 * back with whatever fields were set, possibly none.
 */
using System;
using FCLib;
using FcDalriroMedicineNoteProvider.Model;
using FcDalriroMedicineNoteProvider.Util;

namespace FcDalriroMedicineNoteProvider.DataAccess
{
    class RiyosyaDataAccess : BaseDataAccess
    {
        private static readonly string TableName = "M_利用者_個人";
        private static readonly string PrimaryKey = "更新キー";
        private static readonly string PkRiyosya = "PK_利用者";
        private static readonly string FirstName = "名";
        private static readonly string FirstNameHexadecimal = "名_16進文字列";
        private static readonly string LastName = "姓";
        private static readonly string LastNameHexadecimal = "姓_16進文字列";
        private static readonly string FirstNameKana = "名_ﾌﾘｶﾞﾅ";
        private static readonly string LastNameKana = "姓_ﾌﾘｶﾞﾅ";
        private static readonly string Gender = "性別";
        private static readonly string Birthday = "生年月日";

        /// <summary>
        /// 利用者情報取得
        /// </summary>
        /// <param name="pkRiyosya">PK_利用者</param>
        /// <returns>利用者情報</returns>
        public RiyosyaData GetRiyosyaData(string pkRiyosya)
        {
            var data = new RiyosyaData();
            try
            {
                // The key is quoted as text with single quotes doubled, and only the first
                // matching row is read.
                fc.AdoObj_Seq.GetRs_SelectAll(TableName, $"[{PkRiyosya}] = '{pkRiyosya?.Replace("'", "''")}'");
                if (!fc.AdoObj_Seq.EOF)
                {
                    data.PrimaryKey = fc.AdoObj_Seq.GetString(PrimaryKey);
                    data.PkRiyosya = fc.AdoObj_Seq.GetString(PkRiyosya);
                    data.FirstName = fc.AdoObj_Seq.GetString(FirstName);
                    // Each name's hex column is turned back into text by DecodeChar, conversion of
                    // the hex text to bytes, and UTF-8 decoding, so the Hexadecimal properties
                    // hold readable text.
                    var firstNameHexadecimal = fc.s文字関係.DecodeChar(fc.AdoObj_Seq.GetString(FirstNameHexadecimal));
                    data.FirstNameHexadecimal = System.Text.Encoding.UTF8.GetString(fc.ToByteArrayFrom16進数文字列(firstNameHexadecimal));
                    data.LastName = fc.AdoObj_Seq.GetString(LastName);
                    var lastNameHexadecimal = fc.s文字関係.DecodeChar(fc.AdoObj_Seq.GetString(LastNameHexadecimal));
                    data.LastNameHexadecimal = System.Text.Encoding.UTF8.GetString(fc.ToByteArrayFrom16進数文字列(lastNameHexadecimal));
                    data.FirstNameKana = fc.AdoObj_Seq.GetString(FirstNameKana);
                    data.LastNameKana = fc.AdoObj_Seq.GetString(LastNameKana);
                    data.Gender = fc.AdoObj_Seq.GetString(Gender);
                    // 生年月日 is the only column read with GetDate rather than GetString.
                    data.Birthday = fc.AdoObj_Seq.GetDate(Birthday);
                }
            }
            catch (Exception ex)
            {
                // The exception is only logged; fields set before it stay in the returned object.
                LogUtils.putException(ex);
            }

            return data;
        }
    }
}
