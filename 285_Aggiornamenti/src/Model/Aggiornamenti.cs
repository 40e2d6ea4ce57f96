/*
 * Bindable record for one update entry, holding an Id, a release, a release date, a file name,
 * file notes, a selection flag and a nullable swScaricato flag. Every setter stores the value and
 * then calls OnPropertyChanged from the ZENRELORModel base with the property's exact name, so
 * bound controls refresh. AggiornamentiVVM keeps these records in ListaAggiornamenti and renders
 * notes from the Release of the selected one.
 */
using Libreria;
using System;

namespace Aggiornamenti.Model
{
    public class Aggiornamenti : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        private string release;
        public string Release
        {
            get { return release; }
            set
            {
                release = value;
                OnPropertyChanged("Release");
            }
        }
        private DateTime datarilascio;
        public DateTime DataRilascio
        {
            get { return datarilascio; }
            set
            {
                datarilascio = value;
                OnPropertyChanged("DataRilascio");
            }
        }
        private string nomefile;
        public string NomeFile
        {
            get { return nomefile; }
            set
            {
                nomefile = value;
                OnPropertyChanged("NomeFile");
            }
        }
        private string notefile;
        public string NoteFile
        {
            get { return notefile; }
            set
            {
                notefile = value;
                OnPropertyChanged("NoteFile");
            }
        }
        private bool selezionato;
        public bool Selezionato
        {
            get { return selezionato; }
            set
            {
                selezionato = value;
                OnPropertyChanged("Selezionato");
            }
        }

        /// <summary>
        /// Nullable, so the value can be true, false or unset. The notification name keeps the
        /// property's own lowercase "sw" prefix, and bindings must use that same spelling.
        /// </summary>
        private Nullable<bool> swscaricato;
        public Nullable<bool> swScaricato
        {
            get { return swscaricato; }
            set
            {
                swscaricato = value;
                OnPropertyChanged("swScaricato");
            }
        }
    }
}
