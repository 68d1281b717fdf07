using System;
using FCLib;

namespace FcDalriroMedicineNoteProvider.Model
{
    /// <summary>
    /// 利用者の個人情報
    /// </summary>
    public class RiyosyaData
    {
        public string PrimaryKey { get; set; } = "";
        public string PkRiyosya { get; set; } = "";
        public string LastName { get; set; } = "";
        public string FirstName { get; set; } = "";
        public string LastNameKana { get; set; } = "";
        public string FirstNameKana { get; set; } = "";
        public string LastNameHexadecimal { get; set; } = "";
        public string FirstNameHexadecimal { get; set; } = "";
        public string Gender { get; set; } = "";
        public DateTime Birthday { get; set; } = xConst.NULL_DATE;

        /// <summary>16進文字列から戻した名称があればそれを、なければ名称を返す</summary>
        private static string Pick(string hexadecimal, string plain)
        {
            return string.IsNullOrEmpty(hexadecimal) ? (plain ?? "") : hexadecimal;
        }

        public string GetLastName()
        {
            return Pick(LastNameHexadecimal, LastName);
        }

        public string GetFirstName()
        {
            return Pick(FirstNameHexadecimal, FirstName);
        }

        public string GetFullName()
        {
            return string.Format("{0} {1}", GetLastName(), GetFirstName());
        }
    }
}
