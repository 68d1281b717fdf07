/*
 * Holds an office's id, number and name as bindable properties whose setters also validate, plus a
 * selection flag changed only through SetIsSelected; a shared EmptyInstance stands for no office.
 */
using DalveRia.Utilities;

using System.Linq.Expressions;

namespace SeltaLor.ViewModels
{
    public class Office : ValidatableViewModelBase
    {
        private string id;
        private string number;
        private string name;
        private bool isSelected;

        /// <summary>
        /// Tests against the shared EmptyInstance declared below.
        /// </summary>
        public bool IsEmpty => this == EmptyInstance;

        public static readonly Office EmptyInstance = new Office();

        public string Id
        {
            get => id;
            set => SetAndRaisePropertyChangedAndValidateAnnotaions(ref id, value);
        }

        public string Number
        {
            get => number;
            set => SetAndRaisePropertyChangedAndValidateAnnotaions(ref number, value);
        }

        public string Name
        {
            get => name;
            set => SetAndRaisePropertyChangedAndValidateAnnotaions(ref name, value);
        }

        public bool IsSelected => isSelected;

        /// <summary>
        /// The property name comes from a lambda, so it follows IsSelected if renamed; unlike the
        /// other setters, this one requests no annotation validation.
        /// </summary>
        public void SetIsSelected(bool value) => SetAndRaisePropertyChanged(ref isSelected, value, ReflectionUtility.GetPropertyName(() => IsSelected));
    }
}
