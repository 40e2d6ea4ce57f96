/*
 * Binding converter that maps the charge codes "C", "A" and "T" to their display labels. Any other
 * non-null value gives an empty string, and null gives null.
 */
using Conto.DataAccess;
using Conto.Helpers;
using Conto.Model;
using System;
using System.Windows;
using System.Windows.Data;

#pragma warning disable CS8632, CA1416, CS8625, SYSLIB0014, CS8602

namespace Conto.VVModel
{
    /// <summary>
    /// Turns a one-letter charge code into bridator display label for binding; it only works in one
    /// direction.
    /// </summary>
    public class AddebitoConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Null is passed straight through, so the bound target receives null instead of an
            // empty label.
            if (value == null)
                return null;

            String stringa = String.Empty;

            // The match is exact and case-sensitive on the value's ToString(): "C" becomes
            // "CLIENTE", but "c" or "X" falls through and returns the empty string set above.
            switch (value.ToString())
            {
                case "C":
                    stringa = "CLIENTE";
                    break;
                case "A":
                    stringa = "PER CONTO DI";
                    break;
                case "T":
                    stringa = "TERZI";
                    break;
            }
            return stringa;
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return null;
        }
    }
}
#pragma warning restore CS8632, CA1416, CS8625, SYSLIB0014, CS8602
