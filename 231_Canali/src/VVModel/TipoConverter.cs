/*
 * Turns a one-letter channel type into an upper-case label for display, for example "M" becomes
 * "MERCATO". A null value stays null and any other code gives an empty string. ConvertBack always
 * returns null, so the converter serves one-way display only.
 */
namespace Canali.VVModel
{
    using System;
    using System.Globalization;
    using System.Windows.Data;

    public class TipoConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            if (value == null) return null;
            string result = string.Empty;
            switch (value.ToString())
            {
                case "C":
                    result = "CANALE";
                    break;
                case "M":
                    result = "MERCATO";
                    break;
                case "R":
                    result = "RISTORAZIONE";
                    break;
            }
            return result;
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return null;
        }
    }
}
