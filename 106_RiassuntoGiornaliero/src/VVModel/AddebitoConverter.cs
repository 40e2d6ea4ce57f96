/*
 * Maps a one-letter code, read through value.ToString(), to a fixed label: "C", "A" and "T" each
 * have a label and null stays null. Any other value, including the lowercase letters, becomes an
 * empty string.
 */
using System;
using System.Globalization;
using System.Windows.Data;

namespace RiassuntoGiornaliero.VVModel
{
    /// <summary>
    /// One-way WPF converter that turns a one-letter charge code into bridator label for display.
    /// </summary>
    public class AddebitoConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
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
        /// Returns null for every input, so the converter only serves bindings that never write
        /// back.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return null;
        }
    }
}
