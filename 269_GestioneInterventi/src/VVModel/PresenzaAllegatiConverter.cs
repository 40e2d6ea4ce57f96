/*
 * One-way WPF converter that shows a paperclip image for true and an empty BitmapImage for false,
 * null or any other type. ConvertBack returns null.
 */
using System;
using System.Globalization;
using System.Windows.Data;
using System.Windows.Media.Imaging;
using Libreria;

namespace GestioneInterventi.VVModel;

public class PresenzaAllegatiConverter : IValueConverter
{
    public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
    {
        BitmapImage Immagine = new();

        // The pattern match never throws; only a boxed true loads the image.
        if (value is true)
            Immagine = Varie.CaricaImmagine("paperclip.jpg");
        
        return Immagine;
    }

    public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
    {
        return null;
    }
}
