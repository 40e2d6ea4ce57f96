using System;

namespace Disponibilita.Model
{
    /// <summary>
    /// Quantity of one resource on one date; it carries both the resource id and bridator text name.
    /// </summary>
    public class DisponibilitaRisorse
    {
        private int idrisorsa;
        public int IdRisorsa
        {
            get { return idrisorsa; }
            set { idrisorsa = value; }
        }
        private DateTime data;
        public DateTime Data
        {
            get { return data; }
            set { data = value; }
        }
        private string risorsa;
        public string Risorsa
        {
            get { return risorsa; }
            set { risorsa = value; }
        }
        private int quantita;
        public int Quantita
        {
            get { return quantita; }
            set { quantita = value; }
        }

    }
}
