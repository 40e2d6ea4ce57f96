/*
 * One-way WPF converter: a true nullable-bool value shows the richiesta.ico image, and anything
 * else shows an empty BitmapImage. ConvertBack returns null, so nothing flows back.
 */
using System;
using System.Globalization;
using System.Windows.Data;
using System.Windows.Media.Imaging;
using Libreria;

namespace GestioneInterventi.VVModel;
public class AssistenzaConverter : IValueConverter
{
    public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
    {
        BitmapImage ImmagineValore = new();

        // The cast accepts null, which is not true, but throws InvalidCastException for a value
        // that is not a bool.
        if ((bool?)value == true)
            ImmagineValore = Varie.CaricaImmagine("richiesta.ico");
        return ImmagineValore;
    }

    public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
    {
        return null;
    }
}
