/*
 * Turns a bool into a WPF Visibility for bindings. True gives Visible, while false or null gives
 * Collapsed, and converting back is not supported.
 */
using System;
using System.Windows;
using System.Windows.Data;

namespace CasseEdili.Converters
{
    public class VisibilityConverter : IValueConverter
    {
        
        public VisibilityConverter()
        {
        }
        
        #region IValueConverter Members

        public object Convert(object value, Type targetType, object parameter
            , System.Globalization.CultureInfo culture)
        {
            // Null is checked before the cast because unboxing null to bool would throw. Any value
            // that is not a bool still makes the cast throw.
            if (value == null)
                return Visibility.Collapsed;
            else
                if (((bool)value) == false)
                return Visibility.Collapsed;

                

            return Visibility.Visible;

        }

        public object ConvertBack(object value, Type targetType, object parameter
            , System.Globalization.CultureInfo culture)
        {
            throw new NotSupportedException();
        }

        #endregion
    }
    
}
