/*
 * Maps billing codes to display labels for WPF bindings, one way only.
 */
using System;
using System.Windows.Data;
using System.Globalization;

namespace ElencoMinori.VVModel
{
    public class AddebitoConverter : IValueConverter
    {
        #region IValueConverter Members

        /// <summary>
        /// Turns a single-letter billing code into bridator label. Null stays null, and any unknown code
        /// gives an empty string.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            if (value == null)
                return null;

            string descrizione = string.Empty;

            // Matches the value's string form exactly, so lower-case codes also give an empty
            // string.
            switch (value.ToString())
            {
                case "C":
                    descrizione = "CLIENTE";
                    break;
                case "A":
                    descrizione = "PER CONTO DI";
                    break;
                case "T":
                    descrizione = "TERZI";
                    break;
            }

            return descrizione;
        }

        /// <summary>
        /// Always returns null, so edits in a bound control are not converted back to a code.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return null;
        }

        #endregion
    }
}
