/*
 * Holds one selectable Moduli entry with an optional expiry date, an endpoint and an optional
 * quantity. Selezionato, DataScadenza, Endpoint and Quantita notify on set; Id and Descrizione are
 * plain auto-properties.
 */
using Libreria;
using System;

namespace Attivazioni.Model
{
    public class Moduli : ZENRELORModel
    {
        /// <summary>
        /// selezionato is public, so assigning it directly bypasses Selezionato and no change is
        /// announced.
        /// </summary>
        public bool selezionato;

        /// <summary>
        /// As a byte, Id only holds 0 to 255.
        /// </summary>
        public byte Id { get; set; }
        public string Descrizione { get; set; }
        public bool Selezionato
        {
            get { return selezionato; }
            set
            {
                selezionato = value;
                OnPropertyChanged("Selezionato");
            }
        }
        DateTime? datascadenza;
        public DateTime? DataScadenza
        {
            get { return datascadenza; }
            set
            {
                datascadenza = value;
                OnPropertyChanged("DataScadenza");
            }
        }
        string endpoint;
        public string Endpoint
        {
            get { return endpoint; }
            set
            {
                endpoint = value;
                OnPropertyChanged("Endpoint");
            }
        }
        int? quantita;
        public int? Quantita
        {
            get { return quantita; }
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
            }
        }

        public Moduli()
        {
            // Assigning through the property rather than the field raises one notification during
            // construction, although false is already the field's default.
            Selezionato = false;
        }
    }
}
