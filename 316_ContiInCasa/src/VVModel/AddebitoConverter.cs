/*
 * A WPF value converter that turns a one-letter charge code into a text label for display. Null in
 * gives null out, and ConvertBack always returns null, so edits never flow back to the source.
 */
using System;
using System.Windows.Data;

namespace ContiInCasa.VVModel
{
    /// <summary>
    /// Turns a one-letter charge code into bridator label for display; the binding only goes one way.
    /// </summary>
    public class AddebitoConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            if (value == null)
                return null;
            else
            {
                string ritorno = string.Empty;
                // The code is matched on ToString() and is case sensitive, so "c" or any unknown
                // code falls through and gives an empty string, not null.
                switch (value.ToString())
                {
                    case "C":ritorno = "CLIENTE"; break;
                    case "A":ritorno = "PER CONTO DI"; break;
                    case "T":ritorno = "TERZI"; break;
                }
                return ritorno;
            }
        }
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return null;
        }
    }
}
