/*
 * Turns a line type and an id into display text for a multi-binding. Type "S" reads the bookmark
 * list through GestioneDB and shows the matching Codice. Any other type shows "Tutte le voci" for
 * id 0, or else asks a new StatisticaVociCedolinoProvider for the item description. ConvertBack
 * returns null, so the binding only converts toward the view.
 */
using Libreria;
using StatisticaVociCedolino.DataAccess;
using StatisticaVociCedolino.Model;
using System;
using System.Globalization;
using System.Linq;
using System.Windows.Data;

namespace StatisticaVociCedolino.VVModel
{
    public class DescrizioneDettaglioConverter : IMultiValueConverter
    {
        public object Convert(object[] value, Type targetType, object parameter, CultureInfo culture)
        {
            int id;
            string descrizione = string.Empty;

            if (value == null)
                return descrizione;

            string tipo = value[0].ToString();
            // The cast unboxes, so value[1] must be a boxed int; any other type throws
            // InvalidCastException.
            id = (int)value[1];

            // "S" marks a bookmark: bridator Codice is shown, and First throws if no bookmark has this
            // id.
            if (tipo == "S")
                descrizione = GestioneDB.CaricaDatiFiles<Segnalibri, Libreria.Model.segnalibri>().Where(x => x.Id == id).First().Codice;
            else
            {
                if (id == 0)
                    descrizione = "Tutte le voci";
                else
                {
                    // A new provider is created on each conversion, so nothing is cached between
                    // calls.
                    StatisticaVociCedolinoProvider provider = new StatisticaVociCedolinoProvider();
                    descrizione = provider.DescrizioneVoce(id);
                }
            }
            return descrizione;
        }

        public object[] ConvertBack(object value, Type[] targetType, object parameter, CultureInfo culture)
        {
            return null;
        }
    }
}
