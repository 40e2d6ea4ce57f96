/*
 * Bindable module row whose Selezionato and DataScadenza setters call OnPropertyChanged; Id is a
 * byte.
 */
using Libreria;
using System;

namespace ClientiInterno.Model
{
    public class Moduli : Libreria.ZENRELORModel
    {
        public byte Id { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// Writing this public field directly skips the notification that the Selezionato setter
        /// raises.
        /// </summary>
        public bool selezionato;
        public bool Selezionato { get => selezionato; set { selezionato = value; OnPropertyChanged("Selezionato"); } }

        public Moduli()
        {
            Selezionato = false;
        }

        private DateTime? datascadenza;
        public DateTime? DataScadenza { get => datascadenza; set { datascadenza = value; OnPropertyChanged("DataScadenza"); } }

    }
}
