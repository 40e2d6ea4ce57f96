/*
 * Holds one Rinnovo row per IdClientiInterno: licence, optional contract end, module count and
 * amount in DaSaldare. Only DaRinnovare raises OnPropertyChanged; all the other values change
 * silently.
 */
using Libreria;
using System;

namespace Attivazioni.Model
{
    public class Rinnovo : ZENRELORModel
    {
        public int IdClientiInterno { get; set; }
        public string Cliente { get; set; }
        public short LicenzaUso { get; set; }
        public DateTime? DataScadenzaContratto { get; set; }
        public int NumeroModuli { get; set; }
        bool darinnovare;
        public bool DaRinnovare
        {
            get { return darinnovare; }
            set
            {
                darinnovare = value;
                OnPropertyChanged("DaRinnovare");
            }
        }
        public decimal DaSaldare { get; set; }
    }
}
