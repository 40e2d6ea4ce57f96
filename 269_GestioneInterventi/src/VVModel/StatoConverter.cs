/*
 * One-way WPF converter from a request's Stato code to its status icon, each loaded through
 * Varie.CaricaImmagine. ConvertBack returns null, so the binding is display-only.
 */
using System;
using System.Globalization;
using System.Windows.Data;
using System.Windows.Media.Imaging;
using Libreria;

namespace GestioneInterventi.VVModel;

/// <summary>
/// Maps the two-letter request status code to bridator icon; an unknown, empty or null code yields an
/// empty bitmap.
/// </summary>
public class StatoConverter : IValueConverter
{
    public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
    {
        BitmapImage Immagine = new();

        // A non-null value is compared by its ToString text, exactly and case-sensitively, so "cr"
        // or " CR" gets the empty bitmap.
        string stato = value == null ? string.Empty : value.ToString();
        // Eight codes have icons, each loading its own file. Showing a new status needs a new case
        // here with its code and image.
        switch (stato)
        {
            case "CR":
                Immagine = Varie.CaricaImmagine("telefonatachiusa.ico");
                break;
            case "TN":
                Immagine = Varie.CaricaImmagine("assenzacliente.ico");
                break;
            case "RD":
                Immagine = Varie.CaricaImmagine("ritornocliente.ico");
                break;
            case "IL":
                Immagine = Varie.CaricaImmagine("lavoriincorso.png");
                break;
            case "AF":
                Immagine = Varie.CaricaImmagine("attesafax.ico");
                break;
            case "AE":
                Immagine = Varie.CaricaImmagine("attesaemail.ico");
                break;
            case "AD":
                Immagine = Varie.CaricaImmagine("attesadati.ico");
                break;
            case "ID":
                Immagine = Varie.CaricaImmagine("ricezionedati.ico");
                break;
        }

        return Immagine;

    }

    public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
    {
        return null;
    }
}
