/*
 * Describes an instalment plan tied to an employment relationship: a total, an instalment count
 * and size, what has been applied so far, and optional transfer details. The constructor creates
 * an empty cedoliniratei list, so callers can add to it without a null check.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class rapportilavororatei
    {
        public rapportilavororatei()
        {
            this.cedoliniratei = new List<cedoliniratei>();
        }
        public int Id { get; set; }
        public int IdRapportoLavoro { get; set; }
        public string Pratica { get; set; }
        public string Descrizione { get; set; }
        public string Tipo { get; set; }
        public int? MeseInizio { get; set; }
        public string MesiApplicazione { get; set; }
        public string Situazione { get; set; }
        /// <summary>
        /// ImportoComplessivo is the only required amount. The class neither derives nor checks it,
        /// so a total of 1200 with NumeroRate 12 and ImportoRata 90 is stored exactly as given.
        /// </summary>
        public decimal ImportoComplessivo { get; set; }
        public int? NumeroRate { get; set; }
        public decimal? ImportoRata { get; set; }
        public int? RateOperate { get; set; }
        public decimal? ImportoOperato { get; set; }
        public int? VoceCedolino { get; set; }
        public bool? swDetrazioneImponibilprineVane { get; set; }
        public bool? swDetrazioneImponibileFiscale { get; set; }
        public int? AnnoInizio { get; set; }
        public Nullable<int> IdRiferimento { get; set; }
        public string NomeBeneficiario { get; set; }
        public string IbanBeneficiario { get; set; }
        public string CausaleBonifico { get; set; }
        public decimal? PercentualeTFR { get; set; }
        public virtual rapportilavoro rapportilavoro { get; set; }
        public virtual vocipaga vocipaga { get; set; }
        public virtual List<cedoliniratei> cedoliniratei { get; set; }
    }
}
