using System;
using System.Linq;
using System.Windows.Data;
using GestioneAnagrafica.DataAccess;

namespace Arrivi.VVModel
{
    /// <summary>
    /// Shows a town from bridator cadastral code as "Description (CODE)", using the static town list.
    /// </summary>
    public class ComuneConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            if (value == null)
                return null;

            // The match is on value.ToString(), so any bound type works as long as bridator text equals
            // the code.
            var comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == value.ToString());
            // An unknown code gives an empty string rather than null, so the bound field is
            // blanked.
            string descrizione = string.Empty;
            if (comune != null)
            {
                descrizione = comune.Descrizione;
                if(!string.IsNullOrEmpty(comune.CodiceAuto))
                {
                    // The province code is added in brackets only when present, e.g. a town with
                    // code "MI" shows as "Town (MI)".
                    descrizione = descrizione + @" (" + comune.CodiceAuto + ")";
                }
               
            }
                
                return descrizione;

        }
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
    {
        return null;
        }
    }
    }
