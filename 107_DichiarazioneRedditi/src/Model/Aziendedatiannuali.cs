/*
 * Holds one year of company data, keyed by IdAzienda and Anno. It covers the INAIL advance,
 * instalment and exclusion flags, return protocols, the CSO commitment date, a stamped-journal
 * entry and a treasury substitute tax. The class has no base class and plain auto-properties, so
 * setting a value notifies nothing.
 */
using System;
using System.Xml.Serialization;
using Libreria;

namespace DichiarazioneRedditi.Model
{
    public class Aziendedatiannuali
    {
        // Identificatore

        public int Id { get; set; }

        /// <summary>
        /// Short like Aziende.Id; Aziende.ListaEsercizi holds rows of this type.
        /// </summary>
        public short IdAzienda { get; set; }

        public short Anno { get; set; }
        
        public decimal? ImportoAnticipatoInail { get; set; }

        public bool? swComunicazioneIvaAnnuale { get; set; }

        public bool? swModello11Autonomo { get; set; }

        public string Protocollo770x730 { get; set; }

        public string ProtocolloCSOx730 { get; set; }

        public DateTime? DataImpegnoCSO { get; set; }

        public bool? swRateazioneInail { get; set; }

        public bool? swConfermaRateazioneInail { get; set; }

        public bool? swRequisitiL2962006 { get; set; }

        public bool? swDelegaInailSeparata { get; set; }

        public bool? swEsclusioneInail { get; set; }

        /// <summary>
        /// The GiornaleBollato fields together form one entry: date, number, page, row, and debit
        /// and credit amounts.
        /// </summary>
        public DateTime? GiornaleBollatoDataRegistrazione { get; set; }

        public int? GiornaleBollatoNumeroRegistrazione { get; set; }

        public int? GiornaleBollatoPagina { get; set; }

        public int? GiornaleBollatoRigo { get; set; }

        public decimal? GiornaleBollatoDare { get; set; }

        public decimal? GiornaleBollatoAvere { get; set; }
        public decimal? ImpostaSostitutivaTesoreria { get; set; }
	}
}
