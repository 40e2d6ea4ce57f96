/*
 * Display converter for charge-type codes, meant for one-way bindings.
 */
using System;
using System.Globalization;
using System.Windows.Data;

namespace StudiHotel.VVModel
{
    /// <summary>
    /// Turns a charge-type code into bridator label for display. Only one-way conversion is supported.
    /// </summary>
    public class AddebitoConverter : IValueConverter
    {
        public object Convert(
            object value, Type targetType, object parameter, CultureInfo culture)
        {
            if (value == null)
                return null;
            string tipoaddebito = string.Empty;
            // The value is matched through ToString(), so a char 'C' and a string "C" both match.
            // Matching is case-sensitive, and any other code, for example "c", returns an empty
            // string rather than null.
            switch (value.ToString())
            {
                case "C":
                    tipoaddebito = "CLIENTE";
                    break;
                case "A":
                    tipoaddebito = "PER CONTO DI";
                    break;
                case "T":
                    tipoaddebito = "TERZI";
                    break;
            }

            return tipoaddebito;
        }

        public object ConvertBack(object value, Type targetType,
                object parameter, CultureInfo culture)
        {
            // Returning null means edits made through the binding are never written back to the
            // source.
            return null;
        }
    }
}
