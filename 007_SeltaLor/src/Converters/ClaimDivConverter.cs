/*
 * Maps a ClaimDiv value to its Japanese display label for one-way bindings; converting back throws
 * NotSupportedException.
 */
using System;
using System.Globalization;
using System.Windows;
using DalveRia.Json;

namespace SeltaLor.Converters
{
    public class ClaimDivConverter : ValueConverterBase<ClaimDiv,string,object>
    {
        protected override string Convert(ClaimDiv value, Type targetType, object parameter, CultureInfo culture)
        {
            switch (value)
            {
                case ClaimDiv.Care:
                    return "介護";
                case ClaimDiv.Total:
                    return "総合事業";
            }
            // Any ClaimDiv value other than Care and Total falls through to null, so the bound
            // text shows nothing.
            return null;
        }

        protected override ClaimDiv ConvertBack(string value, Type targetType, object parameter, CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }
}
