/*
 * Turns a stored charge id into the description of the matching entry in the table that
 * GestoreTabelle returns for code 77. It is meant for one-way WPF bindings.
 */
using System;
using System.Collections.ObjectModel;
using System.Globalization;
using System.Linq;
using System.Windows.Data;
using RapportiLavoro.DataAccess;
using Libreria.GestioneTabelle;

namespace RapportiLavoro.VVModel
{
	public class IdToDescrizioneOnereConverter : IValueConverter
	{
        /// <summary>
        /// One-way converter from a stored charge id to bridator table description; ConvertBack always
        /// returns null.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            int valore;
            // A null value yields boolean false rather than a string.
            if (value == null)
                return false;

            RapportiLavoroProvider o = new RapportiLavoroProvider();
            // The table is fetched again on every conversion.
            ObservableCollection<Tabelle> s = GestoreTabelle.GetTabelle(77, ValoreNullo.Nessuno);
            // If parsing fails, valore stays 0, so non-numeric input gives an empty string.
            int.TryParse(value.ToString(), out valore);
            // An id with no matching entry yields null through the null-conditional operator.
            if (valore != 0)
                return s.FirstOrDefault(x => x.Id == valore)?.Descrizione;
            else
                return string.Empty;
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return null;
        }
    }
}
