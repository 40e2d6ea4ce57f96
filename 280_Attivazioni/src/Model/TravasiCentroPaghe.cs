/*
 * Holds one TravasiCentroPaghe row: a database and company code, a Mese/Anno pair, the
 * DataOraTravaso timestamp and an optional update time and user. Only Selezione raises
 * OnPropertyChanged, so it is the only value whose changes notify.
 */
using Libreria;
using System;

namespace Attivazioni.Model
{
    public class TravasiCentroPaghe : ZENRELORModel
    {
        bool selezione;
        public bool Selezione
        {
            get { return selezione; }
            set
            {
                selezione = value;
                OnPropertyChanged("Selezione");
            }
        }

        public int Id { get; set; }
        public int LicenzaUso { get; set; }
        public string NomeDatabase { get; set; }
        public int CodiceAzienda { get; set; }
        public string RagionprineVane { get; set; }
        public int Mese { get; set; }
        public int Anno { get; set;}
        public DateTime DataOraTravaso { get; set; }
        /// <summary>
        /// DataOraAggiornamento is nullable, whereas DataOraTravaso always holds a value,
        /// DateTime.MinValue if never set.
        /// </summary>
        public DateTime? DataOraAggiornamento { get; set;}
        public string UtenteAggiornamento { get;set; }
    }
}
