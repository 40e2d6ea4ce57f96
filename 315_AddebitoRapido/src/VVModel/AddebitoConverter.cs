using System.Globalization;

namespace AddebitoRapido.VVModel
{
    /// <summary>
    /// Turns the one-letter charge type into bridator label for display; any other code shows as an
    /// empty string, and null stays null.
    /// </summary>
    public class AddebitoConverter : System.Windows.Data.IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            if (value == null)
                return null;
            string tipo=string.Empty;
            switch (value.ToString())
            { 
                case "C":
                    tipo = "CLIENTE";
                    break;
                case "A":
                    tipo = "PER CONTO DI";
                    break;
                case "T":
                    tipo = "TERZI";
                    break;
            }
            return tipo;
        }

        /// <summary>
        /// One-way only: edits never flow back to the charge type.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return null;
        }
    }
}
