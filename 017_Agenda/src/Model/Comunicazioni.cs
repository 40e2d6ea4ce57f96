/*
 * Models an outgoing communication with its technician, recipients, subject, body, attachments,
 * state and date. It exposes validation in two forms. The WPF indexer reports an error only for
 * the Oggetto column, and IsValid recomputes on each read from the same empty-subject check, so
 * the two always agree.
 */
using Libreria;
using System;
using System.ComponentModel;
using System.Windows;

namespace Agenda.Model
{
    public class Comunicazioni : ZENRELORModel, IDataErrorInfo
    {
        public int Id { get; set; }
        public Tecnico Tecnico { get; set; }
        public string Destinatari { get; set; }
        public string Oggetto { get; set; }
        public string Corpo { get; set; }
        private string allegati;
        public string Allegati
        {
            get => allegati;
            set
            {
                allegati = value;
                OnPropertyChanged("Allegati");
            }
        }
        public bool IsModifica { get; set; }
        public string Stato { get; set; }
        public DateTime DataComunicazione { get; set; }
        public string TipoComunicazione { get; set; }

        public bool? swConfermaUnica { get; set; }
        public bool IsValid => controllavalidita();

        public Visibility IsBtnVisibility { get; set; }

        public string Error => null;

	    /// <summary>
	    /// Only the Oggetto column is checked; any other column name returns null.
	    /// </summary>
	    public string this[string columnName]
		{
		get {
            string risultato = null;

            if (columnName == "Oggetto")
            {
                if (ctrOggetto())
                    risultato = "L'oggetto non può essere vuoto";
            }

            return risultato;
        }
		}
		/// <summary>
		/// True means the subject is missing, that is null or empty; a subject made only of spaces
		/// passes.
		/// </summary>
		private bool ctrOggetto()
        {
            if (string.IsNullOrEmpty(Oggetto))
                return true;
            else
                return false;
        }

        private bool controllavalidita()
        {
            if (ctrOggetto()) return false;

            return true;
        }
    }
}
