using System;
using System.Windows.Data;
using System.Windows;

namespace Addebiti.VVModel
{
    /// <summary>
    /// Turns a row's visibility into a grid row height, so a hidden detail section stops taking
    /// space.
    /// </summary>
    public class AddebitoVisibilityToHeight:IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // A non-Visibility input returns the enum value GridUnitType.Pixel, not a GridLength.
            if (!(value is Visibility))
                return GridUnitType.Pixel;

            Visibility visibility = (Visibility)value;
            // Collapsed gives Auto so the row shrinks to bridator content; Visible or Hidden take all
            // remaining space (1*).
            return visibility == Visibility.Collapsed ? GridLength.Auto : new GridLength(1,GridUnitType.Star);
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Height is never mapped back to visibility.
            throw new NotSupportedException();
        }
    }
}
