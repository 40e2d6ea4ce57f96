using Libreria;
using System;

namespace GPCalcoloDati.Model
{
    /// <summary>
    /// One attendance code line for a day, either an event or a justification.
    /// </summary>
    public class Gpdatigiornalieridettaglio : ZENRELORModel
    {
        private int id;
        /// <summary>
        /// Chiave
        /// </summary>
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private string tipo;
        /// <summary>
        /// tipo del giornaliero
        /// vocie possibili: "Eventi" "Giustificativi"
        /// </summary>
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        private int idpresenzecodici;
        /// <summary>
        /// id del codice presenze
        /// </summary>
        public int IdPresenzeCodici
        {
            get { return idpresenzecodici; }
            set { idpresenzecodici = value; OnPropertyChanged("IdPresenzeCodici"); }
        }

        /// <summary>
        /// Descrizione dei codici presenze che devono esserci nel view model
        /// </summary>
        public string PresenzeCodiciDescrizione { get; set; }
        

        private TimeSpan ore;
        /// <summary>
        /// ore del codice presenze
        /// </summary>
        public TimeSpan Ore
        {
            get { return ore; }
            set { ore = value; OnPropertyChanged("Ore"); }
        }
    }
}
