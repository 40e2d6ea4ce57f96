/*
 * Row of the contributions report, returned by CaricaDomesticiContributi and shown through
 * ElsatixRepo with DomesticiContributi.rdlc.
 */
using System;

namespace Domestici.Model {
    public class DomesticiContributi {
        public int IdRapportoLavoro { get; set; }
        public string NomeDipendente { get; set; }
        public string Trimestre { get; set; }
        public DateTime DataAssunzione { get; set; }
        /// <summary>
        /// Nullable, unlike DataAssunzione, so a row can lack a cessation date.
        /// </summary>
        public DateTime? DataCessazione { get; set; }
        public decimal? RetribuzioneOraria { get; set; }
        public int Mese { get; set; }
        public decimal? OreRetribuite { get; set; }
        public decimal? ContributiTotali { get; set; }
        public decimal? ContributiDipendente { get; set; }
        public decimal? ContributiAzienda { get; set; }


    }
}
