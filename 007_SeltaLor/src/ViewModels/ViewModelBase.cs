/*
 * Base for view models that notify WPF bindings of changes. SetProperty stores a value and raises
 * PropertyChanged only when the value differs, and RaisePropertyChanged takes either the caller's
 * member name or a property lambda whose name ReflectionUtility extracts.
 */
using System;
using System.ComponentModel;
using System.Linq.Expressions;
using System.Runtime.CompilerServices;
using DalveRia.Utilities;

namespace SeltaLor.ViewModels
{
    public abstract class ViewModelBase : INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;

        protected ViewModelBase()
        {
        }

        protected virtual void RaisePropertyChanged<T>(Expression<Func<T>> propertyExpression)
        {
            var propertyName = ReflectionUtility.GetPropertyName(propertyExpression);
            RaisePropertyChanged(propertyName);
        }

        protected virtual void RaisePropertyChanged([CallerMemberName]string propertyName = null)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));    
            }
        }

        protected virtual bool SetProperty<T>(ref T storage, T value, [CallerMemberName]string propertyName = null)
        {
            // Object.Equals handles nulls, so assigning null over null also counts as no change
            // and returns false.
            if (Equals(storage, value))
            {
                return false;
            }

            storage = value;
            RaisePropertyChanged(propertyName);
            return true;
        }
    }
}
