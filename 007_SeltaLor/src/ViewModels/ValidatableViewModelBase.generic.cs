using System.Runtime.CompilerServices;

namespace SeltaLor.ViewModels
{
    /// <summary>
    /// TModel を保持するための ViewModel 基底です。
    /// </summary>
    public abstract class ValidatableViewModelBase<TModel> : ValidatableViewModelBase
    {
        /// <summary>
        /// Assigned once in the constructor. The setters below write to it by reflection.
        /// </summary>
        private readonly TModel model;

        protected ValidatableViewModelBase(TModel model)
        {
            this.model = model;
        }

        /// <summary>
        /// 保持している Model を取得します。
        /// </summary>
        public TModel Model
        {
            get { return this.model; }
        }

        /// <summary>
        /// Model の指定した名前のプロパティの値が異なれば、値を設定し、PropertyChange イベントを送信します。
        /// 値が変更された場合は true が返ります。
        /// </summary>
        /// <param name="newValue">設定する値。</param>
        /// <param name="propertyName">設定するプロパティ名。
        /// コンパイラが呼び出し元のメソッドの名前を設定します。</param>
        protected bool SetAndRaisePropertyChanged(bool newValue, [CallerMemberName] string propertyName = null)
        {
            // The caller's member name is looked up on TModel, so the view-model property must
            // have the same name as the model property.
            var modelPropertyInfo = GetPropertyInfo<TModel>(propertyName);
            // The model property must hold a bool, or the unboxing cast throws
            // InvalidCastException.
            var oldValue = (bool)modelPropertyInfo.GetValue(this.model);
            // The model is written before PropertyChanged is raised, so a handler that reads Model
            // sees the new value.
            if (!Equals(oldValue, newValue))
            {
                modelPropertyInfo.SetValue(this.model, newValue);
                this.RaisePropertyChanged(propertyName);
                return true;
            }

            return false;
        }

        /// <summary>
        /// Model の指定した名前のプロパティの値が異なれば、値を設定し、PropertyChange イベントを送信します。
        /// 値が変更された場合は true が返ります。
        /// </summary>
        /// <param name="newValue">設定する値。</param>
        /// <param name="propertyName">設定するプロパティ名。
        /// コンパイラが呼び出し元のメソッドの名前を設定します。</param>
        protected bool SetAndRaisePropertyChanged(int newValue, [CallerMemberName] string propertyName = null)
        {
            var modelPropertyInfo = GetPropertyInfo<TModel>(propertyName);
            // Same pattern as the bool overload. The model property must hold an int.
            var oldValue = (int)modelPropertyInfo.GetValue(this.model);
            if (!Equals(oldValue, newValue))
            {
                modelPropertyInfo.SetValue(this.model, newValue);
                this.RaisePropertyChanged(propertyName);
                return true;
            }

            return false;
        }

        /// <summary>
        /// Model の指定した名前のプロパティの値が異なれば、値を設定し、PropertyChange イベントを送信します。
        /// 値が変更された場合は true が返ります。
        /// </summary>
        /// <param name="newValue">設定する値。</param>
        /// <param name="propertyName">設定するプロパティ名。
        /// コンパイラが呼び出し元のメソッドの名前を設定します。</param>
        protected bool SetAndRaisePropertyChanged(string newValue, [CallerMemberName] string propertyName = null)
        {
            var modelPropertyInfo = GetPropertyInfo<TModel>(propertyName);
            // A null model value casts to string without error, so null-to-value changes are
            // detected.
            var oldValue = (string)modelPropertyInfo.GetValue(this.model);
            if (!Equals(oldValue, newValue))
            {
                modelPropertyInfo.SetValue(this.model, newValue);
                this.RaisePropertyChanged(propertyName);
                return true;
            }

            return false;
        }

        /// <summary>
        /// Model の指定した名前のプロパティの値が異なれば、値を設定し、PropertyChange イベントを送信します。
        /// 値が変更された場合は true が返ります。
        /// </summary>
        /// <typeparam name="TValue">対象とする型。</typeparam>
        /// <param name="newValue">設定する値。</param>
        /// <param name="propertyName">設定するプロパティ名。
        /// コンパイラが呼び出し元のメソッドの名前を設定します。</param>
        protected bool SetAndRaisePropertyChanged<TValue>(TValue newValue, [CallerMemberName] string propertyName = null)
        {
            var modelPropertyInfo = GetPropertyInfo<TModel>(propertyName);
            // For reference or nullable TValue a null model value is accepted. For a non-nullable
            // value type a null throws on unboxing. Overload resolution picks the bool, int and
            // string overloads ahead of this one.
            var oldValue = (TValue)modelPropertyInfo.GetValue(this.model);
            if (!Equals(oldValue, newValue))
            {
                modelPropertyInfo.SetValue(this.model, newValue);
                this.RaisePropertyChanged(propertyName);
                return true;
            }

            return false;
        }
    }
}
