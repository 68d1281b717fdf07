/*
 * Represents one claim file picked for sending. Setting the path validates it against the
 * annotations below and captures the file's last write time, while the constructor derives the
 * office number from that same path. ValidateOffice later matches that number against known
 * offices and records an error on failure.
 */
namespace SeltaLor.ViewModels
{
    using System;
    using System.Collections.Generic;
    using System.ComponentModel.DataAnnotations;
    using System.IO;
    using System.Linq;
    using static SeltaLor.Infrastructure.Messages;
    using SeltaLor.Validation;
    using SeltaLor.ViewModels.Services;
    using DalveRia.Utilities;

    public class ClaimFile : ValidatableViewModelBase
    {
        private string filePath;

        private DateTime fileModifiedAt;

        private string officeNumber;

        /// <summary>
        /// FilePath is assigned before OfficeNumber, so validation and the timestamp read happen
        /// before the office number is extracted from the path.
        /// </summary>
        public ClaimFile(string filePath)
        {
            this.FilePath = filePath;
            this.OfficeNumber = ClaimFileUtility.GetOfficeNumber(filePath);
        }

        /// <summary>
        /// The path must end with a backslash, a name of 1 to 8 letters, digits, hyphens or
        /// underscores, and a csv or dso extension in all lower or all upper case; for example
        /// `C:\in\AB-1_x.csv` passes while `C:\in\report2024.csv` or `C:\in\a.Csv` fail.
        /// </summary>
        [RequiredLocal]
        [RegularExpressionLocal(@".+\\[a-zA-Z0-9\-_]{1,8}\.(csv|CSV|dso|DSO)$", "ファイル名の拡張子を除いた部分は、半角英数文字およびハイフン（-）、アンダースコア（_）のみを使用し、8文字以下にしてください。")]
        [Display(Name = "ファイルパス")]
        public string FilePath
        {
            get { return this.filePath; }
            set
            {
                // The timestamp is re-read only when the setter reports that the value changed, so
                // assigning the same path again keeps the earlier time.
                if (this.SetAndRaisePropertyChangedAndValidateAnnotaions(ref this.filePath, value))
                {
                    this.fileModifiedAt = File.GetLastWriteTime(this.filePath);
                }
            }
        }

        public DateTime FileModifiedAt
        {
            get { return this.fileModifiedAt; }
        }

        public string OfficeNumber
        {
            get { return this.officeNumber; }
            set { this.SetAndRaisePropertyChangedAndValidateAnnotaions(ref this.officeNumber, value); }
        }

        public bool ValidateOffice(IEnumerable<Office> validOffices, out string officeId)
        {
            // The first office whose Number equals OfficeNumber supplies the id; no match leaves
            // officeId null.
            officeId = validOffices.Where(o => o.Number == this.OfficeNumber).Select(o => o.Id).FirstOrDefault();

            if (officeId == null)
            {
                var message = Validation.Cannot("送信", "事業所番号");
                // The error is attached to the OfficeNumber property, so it shows against that
                // field rather than the path.
                this.AddError(message, ReflectionUtility.GetPropertyName(() => this.OfficeNumber));
                return false;
            }

            return true;
        }
    }
}
