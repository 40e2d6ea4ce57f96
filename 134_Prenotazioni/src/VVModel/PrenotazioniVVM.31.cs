/*
 * Turns a code bound in WPF into display text by looking it up in the birth-municipality list and
 * returning its description, with its car code in parentheses when one exists; converting back
 * always returns null. It also declares a delegate type inside the partial view-model.
 */
using GestioneAnagrafica.Model;
using System.ComponentModel;
using System.Linq;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        public delegate void CambioTipologiaEventHandler(object sender);
    }
    public class ComuneConverter : System.Windows.Data.IValueConverter
    {
        public object Convert(object value, System.Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            if (value == null) return null;
            // The value is matched through ToString() against CodiceCatastale, and only the first
            // match is used.
            Comuni comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == value.ToString());

            string sDatoComune = string.Empty;
            // An unmatched code gives an empty string, while a null input gives null.
            if (comune != null)
            {
                sDatoComune = comune.Descrizione;
                // Descrizione "X" with CodiceAuto "AB" becomes "X (AB)".
                if (!string.IsNullOrEmpty(comune.CodiceAuto))
                    sDatoComune += " (" + comune.CodiceAuto + ")";
            }
            return sDatoComune;
        }

        public object ConvertBack(object value, System.Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return null;
        }
    }

}
