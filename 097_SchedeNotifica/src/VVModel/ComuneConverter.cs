/*
 * Turns a municipality code held by a model into display text by searching the shared
 * RicercaComuneProvider list for an entry whose CodiceCatastale matches.
 */
using GestioneAnagrafica.DataAccess;
using System;
using System.Globalization;
using System.Linq;
using System.Windows;
using System.Windows.Data;

namespace SchedeNotifica.VVModel
{
    /// <summary>
    /// One-way converter: shows a municipality's description, with bridator CodiceAuto in parentheses
    /// when present.
    /// </summary>
    public class ComuneConverter : IValueConverter
    {
        /// <summary>
        /// Null input gives null, and a code with no match gives an empty string. A match gives
        /// Descrizione, plus CodiceAuto in parentheses when that is non-empty; for example "Alfa"
        /// with "AB" gives "Alfa (AB)".
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            if (value == null) return null;
            // The list is scanned on every call; if several entries share a code, the first in
            // list order wins.
            var comune = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == value.ToString());
            var risultato = string.Empty;
            if (comune != null)
            {
                risultato = comune.Descrizione;
                if (!string.IsNullOrEmpty(comune.CodiceAuto)) risultato += $" ({comune.CodiceAuto})";                
            }
            return risultato;
        }

        /// <summary>
        /// Returns null for any input, so an edit in a two-way binding never writes a code back
        /// through this converter.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return null;
        }
    }

}
