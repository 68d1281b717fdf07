/*
 * Holds one row whose fields are plain auto-properties, except status and comment, which raise
 * PropertyChanged so bound views can refresh. Validation errors come from DataAnnotations
 * attributes through the Validator class. Error checks the whole object, and the indexer checks
 * one property that it finds by name through reflection.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.ComponentModel.DataAnnotations;

namespace DalveRia.Json
{
    public class KagoKanriInfo : INotifyPropertyChanged, IDataErrorInfo
    {
        public string toriatsukai_nengetsu { get; set; }

        public string teikyo_nengetsu { get; set; }

        public string jigyosho_number { get; set; }

        public string jigyosho_name { get; set; }

        public string tantosha_sei { get; set; }

        public string tantosha_mei { get; set; }

        public string telephone_number { get; set; }

        public string hokensha_number { get; set; }

        public string hokensha_name { get; set; }

        public string hi_hokensha_number { get; set; }

        public string hi_hokensha_name { get; set; }

        public string service_kind { get; set; }

        public int tanisu { get; set; }

        public int? kingaku { get; set; }

        public string jiyu_code { get; set; }

        public string kagomoshitate_jiyu { get; set; }

        public bool seikyutaio { get; set; }

        /// <summary>
        /// ステータス
        /// </summary>
        private RefundStatus backingStats;
        /// <summary>
        /// ステータス
        /// </summary>
        [DisplayName("ステータス")]
        public RefundStatus status
        {
            get
            {
                return backingStats;
            }
            set
            {
                // The equality check stops an assignment of the current value from raising
                // PropertyChanged.
                if (value != backingStats)
                {
                    backingStats = value;
                    NotifyPropertyChanged();
                }
            }
        }

        private string backingComment;
        /// <summary>
        /// コメント
        /// </summary>
        [Display(Name ="コメント")]
        [StringLength(255)]
        public string comment
        {
            get
            {
                return backingComment;
            }
            set
            {
                // String != compares content, so assigning an equal string raises no event.
                // Changing from null to an empty string does raise one.
                if( value != backingComment )
                {
                    backingComment = value;
                    NotifyPropertyChanged();
                }
            }
        }

        public string change_user_name { get; set; }

        public bool jido_hantei_jisshi_flg { get; set; }

        public int target_table { get; set; }

        public int target_id { get; set; }

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// CallerMemberName fills in the calling property's name, so a set of comment reports
        /// "comment" without passing it.
        /// </summary>
        private void NotifyPropertyChanged([CallerMemberName]string propertyName="")
        {
            // PropertyChanged is null when nothing is subscribed, and raising it then would throw.
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        public string Error
        {
            get
            {
                ValidationContext context = new ValidationContext(this, null, null);
                List<ValidationResult> results = new  List<ValidationResult>();
                // validateAllProperties makes TryValidateObject check every attribute, such as the
                // StringLength on comment, not only Required.
                bool isValid = Validator.TryValidateObject(this, context, results, true);
                if (isValid)
                {
                    // A row that passes every check returns an empty string, which means no
                    // row-level error.
                    return String.Empty;
                }
                else
                {
                    // Each failing attribute adds one message, so a comment over 255 characters
                    // gives a single line from StringLength.
                    return string.Join(Environment.NewLine, results.Select(r => r.ErrorMessage));
                }
            }
        }

        public string this[string columnName]
        {
            get
            {
                ValidationContext context = new ValidationContext(this);
                // TryValidateProperty uses MemberName to choose which property's attributes to
                // apply.
                context.MemberName = columnName;
                List<ValidationResult> results = new List<ValidationResult>();
                // columnName must name a public property of this class, because GetProperty
                // returns null for any other name and GetValue is then called on null.
                bool isValid = Validator.TryValidateProperty(
                    GetType().GetProperty(columnName).GetValue(this, null)
                    , context
                    , results);
                if (isValid)
                {
                    // A valid column returns null, while a valid row in Error returns an empty
                    // string. Both mean no error to IDataErrorInfo.
                    return null;
                }
                else
                {
                    // Only the first message is shown for the column, even when several attributes
                    // fail.
                    return results.First().ErrorMessage;
                }
            }
        }
    }
}
