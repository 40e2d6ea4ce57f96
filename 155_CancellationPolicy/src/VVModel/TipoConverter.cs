using System;

namespace CancellationPolicy.VVModel
{
    /// <summary>
    /// One-way converter from a one-letter code to bridator label; codes other than C, M and R give an
    /// empty string.
    /// </summary>
    public class TipoConverter : System.Windows.Data.IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            if (value == null) return null;
            
            string s = string.Empty;
            switch (value.ToString())
            {
                case "C":
                    s = "CANALE";
                    break;
                case "M":
                    s = "MERCATO";
                    break;
                case "R":
                    s = "RISTORAZIONE";
                    break;

            }
            return s;

        }

        /// <summary>
        /// Conversion back is not supported and always yields null.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return null;
        }
    }

}
