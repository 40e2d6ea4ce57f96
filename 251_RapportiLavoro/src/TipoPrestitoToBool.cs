/*
 * One-way WPF converter that maps a loan-type code to a bool: null and "C" give false, and any
 * other value gives true.
 */
using System;
using System.Windows.Data;

namespace RapportiLavoro
{
    public class TipoPrestitoToBool:IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            if (value == null) return false;
            string v = value.ToString();
            if (v == "C") return false;
            return true;

        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // No reverse conversion is done.
            return null;
        }
    }
}
