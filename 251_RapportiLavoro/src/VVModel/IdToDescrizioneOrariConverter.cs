/*
 * Turns a stored schedule id into "Codice-Descrizione" text, using the schedule codes read from
 * RapportiLavoroProvider. It is meant for one-way WPF bindings.
 */
using Libreria.GestioneTabelle;
using RapportiLavoro.DataAccess;
using System;
using System.Collections.ObjectModel;
using System.Globalization;
using System.Linq;
using System.Windows.Data;

namespace RapportiLavoro.VVModel
{
	public class IdToDescrizioneOrariConverter : IValueConverter
	{
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            int valore;
            // A null value yields boolean false rather than a string.
            if (value == null)
                return false;

            RapportiLavoroProvider o = new RapportiLavoroProvider();
            ObservableCollection<Tabelle> s = o.GetGPCodiciOrario();
            int.TryParse(value.ToString(), out valore);
            // For example, Codice 5 and Descrizione "Turno" give "5-Turno". First throws
            // InvalidOperationException if no entry has this id.
            if (valore != 0)
                return s.Where(x => x.Id == valore).First().Codice + "-" + s.Where(x => x.Id == valore).First().Descrizione;
            else
                return string.Empty;
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return null;
        }
    }
}
