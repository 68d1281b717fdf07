/*
 * Turns a ValderiaMap record into a bool that says whether the claim can be cancelled. It works in
 * one direction only; converting back throws NotSupportedException.
 */
using System;
using System.Globalization;
using System.Windows;
using DalveRia.Json;

namespace SeltaLor.Converters
{
    public class ClaimCancelableConverter : ValueConverterBase<ValderiaMap, bool, object>
    {
        protected override bool Convert(ValderiaMap value, Type targetType, object parameter, CultureInfo culture)
        {
            // The basic status code, sub status code and torikeshi_flg go together into
            // ClaimProgress.Parse, and its Cancelable flag is the result.
            var progress = ClaimProgress.Parse(value.shomeisoshin_kihon_status_code, value.shomeisoshin_sub_status_code, value.torikeshi_flg);
            return progress.Cancelable;
        }

        protected override ValderiaMap ConvertBack(bool value, Type targetType, object parameter, CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }
}
