/*
 * Converts a two-character code string into a two-letter label for one-way display in a WPF
 * binding, with no conversion back.
 */
using System;
using System.Globalization;
using System.Windows.Data;

namespace MenuHotel.VVModel
{
    public class TipoConverter : IValueConverter
    {
        #region Methods

        /// <summary>
        /// Null in gives null out. Any string outside M0 to M6, or any non-string value (which the
        /// as cast turns into null), falls through the switch and yields an empty string. Example:
        /// "M3" gives "ME", while "m3" gives an empty string because the match is case-sensitive.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            if (value == null) return null;
            var result = string.Empty ;
            switch (value as string)
            {
                case "M0":
                    result = "DO";
                    break;

                case "M1":
                    result = "LU";
                    break;

                case "M2":
                    result = "MA";
                    break;

                case "M3":
                    result = "ME";
                    break;

                case "M4":
                    result = "GI";
                    break;

                case "M5":
                    result = "VE";
                    break;

                case "M6":
                    result = "SA";
                    break;
            }
            return result;
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return null;
        }
        #endregion
    }
}
