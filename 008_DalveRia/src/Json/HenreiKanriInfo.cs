/*
 * Holds one return (返戻) record for a screen and reports change and validation state to a bound
 * view. Only status and comment raise PropertyChanged, through NotifyPropertyChanged; the other
 * properties are plain auto-properties and raise nothing. Validation reads the DataAnnotations
 * attributes, so only comment's StringLength(255) can currently produce an error.
 */
using System.Collections.Generic;
using System.ComponentModel;
using System.ComponentModel.DataAnnotations;
using System.Linq;
using System.Runtime.CompilerServices;

namespace DalveRia.Json
{
    /// <summary>
    /// 返戻個別画面情報.
    /// </summary>
    public class HenreiKanriInfo : INotifyPropertyChanged, IDataErrorInfo
    {
        /// <summary>
        /// The event is kept in an explicit delegate field so NotifyPropertyChanged can invoke it
        /// directly.
        /// </summary>
        private PropertyChangedEventHandler _propertyChanged;

        /// <summary>
        /// プロパティ変更通知イベント.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged
        {
            add { _propertyChanged += value; }
            remove { _propertyChanged -= value; }
        }

        /// <summary>
        /// エラーメッセージ(全プロパティのエラー情報を改行で繋げる).
        /// </summary>
        public string Error
        {
            // Validates the whole object each time it is read, and nothing is cached.
            get
            {
                var context = new ValidationContext(this, null, null);
                var results = new List<ValidationResult>();

                // The final true makes the validator check property attributes such as
                // StringLength, not only Required ones. A valid object yields an empty string.
                if (Validator.TryValidateObject(this, context, results, true))
                    return string.Empty;

                // Each failed rule adds one line. For example, a 300-character comment gives
                // exactly one message.
                return string.Join(System.Environment.NewLine, results.Select(r => r.ErrorMessage));
            }
        }

        /// <summary>
        /// 指定プロパティのエラーメッセージ.
        /// </summary>
        /// <param name="columnName">プロパティ名.</param>
        public string this[string columnName]
        {
            // Validates only the named property. It returns null when that property is valid and
            // the first message when it is not. columnName must be the name of a public property
            // of this class, because the reflection lookup below reads its value.
            get
            {
                var context = new ValidationContext(this) { MemberName = columnName };
                var results = new List<ValidationResult>();

                // The current value is read through reflection so that any property can be checked
                // by its name.
                if (Validator.TryValidateProperty(GetType().GetProperty(columnName).GetValue(this, null), context, results))
                    return null;

                return results.First().ErrorMessage;
            }
        }

        /// <summary>
        /// 審査年月.
        /// </summary>
        public string shinsa_nengetsu { get; set; }

        /// <summary>
        /// 提供年月.
        /// </summary>
        public string teikyo_nengetsu { get; set; }

        /// <summary>
        /// 事業所番号.
        /// </summary>
        public string jigyosho_number { get; set; }

        /// <summary>
        /// 事業所名.
        /// </summary>
        public string jigyosho_name { get; set; }

        /// <summary>
        /// 担当者姓.
        /// </summary>
        public string tantosha_sei { get; set; }

        /// <summary>
        /// 担当者名.
        /// </summary>
        public string tantosha_mei { get; set; }

        /// <summary>
        /// 電話番号.
        /// </summary>
        public string telephone_number { get; set; }

        /// <summary>
        /// 保険者番号.
        /// </summary>
        public string hokensha_number { get; set; }

        /// <summary>
        /// 保険者名.
        /// </summary>
        public string hokensha_name { get; set; }

        /// <summary>
        /// 被保険者番号.
        /// </summary>
        public string hi_hokensha_number { get; set; }

        /// <summary>
        /// 被保険者名.
        /// </summary>
        public string hi_hokensha_name { get; set; }

        /// <summary>
        /// 種類.
        /// </summary>
        public string kind { get; set; }

        /// <summary>
        /// サービス種類.
        /// </summary>
        public string service_kind { get; set; }

        /// <summary>
        /// 単位数.
        /// </summary>
        public int tanisu { get; set; }

        /// <summary>
        /// 金額.
        /// </summary>
        public int? kingaku { get; set; }

        /// <summary>
        /// 返戻理由.
        /// </summary>
        public string jiyu { get; set; }

        /// <summary>
        /// 返戻内容.
        /// </summary>
        public string content { get; set; }

        /// <summary>
        /// 備考.
        /// </summary>
        public string biko { get; set; }

        /// <summary>
        /// 請求対応チェック有無.
        /// </summary>
        public bool seikyutaio { get; set; }

        private RefundStatus backingStats = default(RefundStatus);
        /// <summary>
        /// 返戻状況ステータス.
        /// </summary>
        [DisplayName("ステータス")]
        public RefundStatus status
        {
            // A zero-initialised enum field, so a new instance starts at RefundStatus's zero
            // value.
            get
            {
                return this.backingStats;
            }

            set
            {
                // Setting the same value again returns early so bound views are not notified of a
                // change that did not happen.
                if (value == this.backingStats)
                    return;

                // The field is assigned before notifying so handlers read the new value.
                // CallerMemberName passes "status" as the property name.
                this.backingStats = value;
                this.NotifyPropertyChanged();
            }
        }
        private string backingComment = default(string);
        /// <summary>
        /// 更新コメント情報.
        /// </summary>
        [Display(Name = "コメント")]
        [StringLength(255)]
        public string comment
        {
            get
            {
                return this.backingComment;
            }

            // The string comparison is by value, so assigning an equal but distinct string raises
            // no notification. Length is not enforced here; an over-long value is stored and only
            // shows up through the error properties.
            set
            {
                if (value != this.backingComment)
                {
                    this.backingComment = value;
                    NotifyPropertyChanged();
                }
            }
        }

        /// <summary>
        /// 変更者名 データ作成にのみ存在.
        /// </summary>
        public string change_user_name { get; set; }

        /// <summary>
        /// 自動判定実施フラグ.
        /// </summary>
        public bool jido_hantei_jisshi_flg { get; set; }

        /// <summary>
        /// 更新対象テーブル区分 1=返戻対象個別管理情報 2=返戻対象個別レセプト情報.
        /// </summary>
        public int target_table { get; set; }

        /// <summary>
        /// 返戻対象項目ID.
        /// </summary>
        public int target_id { get; set; }

        /// <summary>
        /// プロパティが変更されたことを通知する.
        /// </summary>
        /// <param name="propertyName">変更されたプロパティ名.</param>
        private void NotifyPropertyChanged([CallerMemberName] string propertyName = "")
        {
            // The delegate is null while there are no subscribers, so raising is skipped in that
            // case.
            if (_propertyChanged != null)
            {
                _propertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
    }
}
