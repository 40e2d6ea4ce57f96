/*
 * Turns a single-letter charge code into its display label for data binding, matching on the
 * value's ToString with case-sensitive comparison.
 */
using Addebiti.Model;
using System;
using System.Globalization;
using System.Windows;
using System.Windows.Data;

namespace Addebiti.VVModel
{
    public class AddebitoConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            // Null stays null; any other code besides C, A or T yields an empty string.
            if (value == null)
                return null;

            string result = string.Empty;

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
        /// No reverse mapping: this returns null whatever it receives.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return null;
        }
    }
}
