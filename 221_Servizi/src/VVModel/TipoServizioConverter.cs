using System;
using System.Globalization;
using System.Windows.Data;

namespace Servizi.VVModel
{
    /// <summary>
    /// Maps a one-letter service type code to bridator display label for binding. One-way only: labels
    /// are never turned back into codes.
    /// </summary>
    public class TipoServizioConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            if (value != null)
            {
                // Compares the ToString() form, so any value whose text is exactly "A", "S" or "M"
                // matches; other text, including lowercase, gives null.
                switch (value.ToString())
                {
                    case "A":
                        return "ARRANGIAMENTO";
                    case "S":
                        return "SERVIZIO";
                    case "M":
                        return "MENU";
                    default:
                        return null;
                }
            }
            else
                return null;

        }

        /// <summary>
        /// Always returns null, so a two-way binding writes null back to the source.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return null;
        }
    }
}
