/*
 * Describes one module: an id, a description, an optional expiry date and a selection flag.
 * UCProfili reads the flag to enable or disable the module's menu tree.
 */
using System;
using System.Xml.Serialization;

namespace Profili.Model
{
    public class Moduli
    {
        public byte Id { get; set; }
        public string Descrizione { get; set; }
        private DateTime? datascadenza;
        public DateTime? DataScadenza
        {
            get { return datascadenza; }
            set { datascadenza = value; }
        }
        private bool selezionato;
        public bool Selezionato
        {
            get { return selezionato; }
            set 
            {
                selezionato = value;
            }
        }

        public object Clone()
        {
            // MemberwiseClone makes a shallow copy carrying the same Id, Descrizione, DataScadenza
            // and Selezionato values.
            return this.MemberwiseClone();
        }
    }
}
