using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.ComponentModel.DataAnnotations;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;

namespace SeltaLor.ViewModels
{
    /// <summary>
    /// プロパティの検証 (DataAnnotations) の結果を <see cref="INotifyDataErrorInfo"/> で画面へ知らせる ViewModel 基底です。
    /// </summary>
    public abstract class ValidatableViewModelBase : ViewModelBase, INotifyDataErrorInfo
    {
        private readonly Dictionary<string, List<string>> errors = new Dictionary<string, List<string>>();

        public event EventHandler<DataErrorsChangedEventArgs> ErrorsChanged;

        public bool HasErrors
        {
            get { return errors.Values.Any(e => e.Count > 0); }
        }

        public IEnumerable GetErrors(string propertyName)
        {
            List<string> list;
            return errors.TryGetValue(propertyName ?? string.Empty, out list) ? list : Enumerable.Empty<string>();
        }

        /// <summary>
        /// 値が異なれば設定して PropertyChanged を送ります。変更されたら true。
        /// </summary>
        protected bool SetAndRaisePropertyChanged<T>(ref T storage, T value, [CallerMemberName] string propertyName = null)
        {
            return SetProperty(ref storage, value, propertyName);
        }

        /// <summary>
        /// 値が異なれば設定して PropertyChanged を送り、そのプロパティの注釈で検証し直します。変更されたら true。
        /// </summary>
        protected bool SetAndRaisePropertyChangedAndValidateAnnotaions<T>(ref T storage, T value, [CallerMemberName] string propertyName = null)
        {
            if (!SetProperty(ref storage, value, propertyName))
            {
                return false;
            }

            ValidateProperty(propertyName, value);
            return true;
        }

        /// <summary>
        /// 全プロパティを注釈で検証し、エラーを入れ直します。エラーがなければ true。
        /// </summary>
        protected bool ValidateObject()
        {
            foreach (var property in GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance)
                .Where(p => p.GetIndexParameters().Length == 0 && p.GetCustomAttributes<ValidationAttribute>(true).Any()))
            {
                ValidateProperty(property.Name, property.GetValue(this));
            }
            return !HasErrors;
        }

        /// <summary>
        /// プロパティにエラーを 1 件加えます。
        /// </summary>
        protected void AddError(string message, string propertyName)
        {
            List<string> list;
            if (!errors.TryGetValue(propertyName, out list))
            {
                errors[propertyName] = list = new List<string>();
            }
            list.Add(message);
            RaiseErrorsChanged(propertyName);
        }

        protected static PropertyInfo GetPropertyInfo<T>(string propertyName)
        {
            return typeof(T).GetProperty(propertyName);
        }

        private void ValidateProperty(string propertyName, object value)
        {
            var results = new List<ValidationResult>();
            if (GetType().GetProperty(propertyName) != null)
            {
                Validator.TryValidateProperty(value, new ValidationContext(this) { MemberName = propertyName }, results);
            }
            errors[propertyName] = results.Select(r => r.ErrorMessage).ToList();
            RaiseErrorsChanged(propertyName);
        }

        private void RaiseErrorsChanged(string propertyName)
        {
            ErrorsChanged?.Invoke(this, new DataErrorsChangedEventArgs(propertyName));
        }
    }
}
