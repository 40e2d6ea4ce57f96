/*
 * Value converters for bindings that show the description of a tax type or an amount type in place
 * of its code; both convert one way only.
 */
using Libreria.GestioneTabelle;
using System;
using System.Globalization;
using System.Linq;
using System.Windows.Data;
using Tributi.DataAccess;

namespace Tributi.VVModel
{
    public class TipoTributoConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            string c = string.Empty;

            // Each call builds a new TributiProvider and reloads the list, then returns the
            // Descrizione of the first entry whose Codice equals value's string, or null when none
            // matches.
            TributiProvider dP = new TributiProvider(); return (dP.CaricaTipiTributo().FirstOrDefault(x => x.Codice == value?.ToString())?.Descrizione);

           
        }
        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return null;
           
        }
    }

    public class TipoImportoConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            string c = string.Empty;

            TributiProvider dP = new TributiProvider(); return (dP.CaricaTipiImporto().FirstOrDefault(x => x.Codice == value?.ToString())?.Descrizione);
        }
       
        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return null;

        }
    }
}
