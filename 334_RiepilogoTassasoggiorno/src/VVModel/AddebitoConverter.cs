/*
 * Converts a one-letter charge code into its display label for WPF bindings: null gives null, "C",
 * "A" and "T" give their labels, and any other value gives an empty string.
 */
using RiepilogoTassasoggiorno.Model;
using System;
using System.Windows.Data;

namespace RiepilogoTassasoggiorno.VVModel
{
    public class AddebitoConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            if (value == null)
                return null;

            string result = string.Empty;

            // Matching is exact and case-sensitive on value.ToString(), so "c" or "C " yields an
            // empty string.
            switch (value.ToString())
            {
                case "C":
                    result = "CLIENTE";
                    break;
                case "A":
                    result = "PER CONTO DI";
                    break;
                case "T":
                    result = "TERZI";
                    break;
            }

            return result;
        }

        /// <summary>
        /// Always returns null, so a label cannot be turned back into a code.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return null;
        }
    }
}
