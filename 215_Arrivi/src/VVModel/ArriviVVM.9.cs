using Arrivi.DataAccess;
using System.ComponentModel;
using System;
using System.Linq;

namespace Arrivi.VVModel
{
    /// <summary>
    /// View Model della finestra Arrivi.
    /// </summary>
    public partial class ArriviVVM : INotifyPropertyChanged
    {
    }

    #region Converter
    /// <summary>
    /// Converts a room-type id to bridator code for display. Binding is one-way: ConvertBack always
    /// returns null.
    /// </summary>
    public class TipologiaConverter : System.Windows.Data.IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            if (value == null)
                return null;
            ArriviProvider dp = new ArriviProvider();
            // Each call builds a new provider and reloads the full room-type list. The value must
            // be a boxed int or the cast throws.
            var tipologia = dp.GetTipologie().FirstOrDefault(x => x.Id == (int)value);
            // An id with no matching room type gives a null here, and reading Codice then throws.
            return tipologia.Codice;
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return null;
        }
    }

    /// <summary>
    /// Converts a room id to bridator room code. Zero counts as "no room assigned" and shows nothing.
    /// </summary>
    public class CameraConverter : System.Windows.Data.IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            if (value == null)
                return null;
            var id = (int)value;
            if (id == 0)
                return null;
            ArriviProvider dp = new ArriviProvider();
            // A nonzero id with no matching room gives a null camera, and reading Codice then
            // throws.
            var camera = dp.GetCamere().FirstOrDefault(x => x.Id == (int)value);
            return camera.Codice;
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return null;
        }
    }

    #endregion
}
