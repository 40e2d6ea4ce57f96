/*
 * Describes one employee, adding to the inherited DatiInComune hours and contributions the
 * employment ids, personal and qualification details, an INAIL rate, cost figures and linked
 * CostoLavoro and CostoLavoroCalcolo objects.
 */
using System;

namespace CostoLavoro.Model
{
    /// <summary>
    /// Employee view that inherits hour and contribution fields from DatiInComune. Bridator own
    /// properties are plain auto-properties and raise no change notification.
    /// </summary>
    public class Dipendenti : DatiInComune
    {
        public int IdRapportoLavoro { get; set; }
        public int IdRapportoLavoroVarianti { get; set; }
        public int IdContratto { get; set; }
        public int Progressivo { get; set; }
        public string Nominativo { get; set; }
        public int IdQualifica { get; set; }
        public string QualificaCodice { get; set; }
        public string QualificaDescrizione { get; set; }
        public string QualificaAssicurativa { get; set; }
        public bool? swVersamentoMarche { get; set; }
        /// <summary>
        /// This swEdilizia is a non-nullable bool, unlike swVersamentoMarche above, so it reads
        /// false until set.
        /// </summary>
        public bool swEdilizia { get; set; }
        public decimal? TassoInail { get; set; }
        /// <summary>
        /// Both references start null; nothing in this class creates them.
        /// </summary>
        public CostoLavoro CostoLavoro { get; set; }
        public CostoLavoroCalcolo CostoLavoroCalcolo { get; set; }
        public decimal? Retribuzione { get; set; }
        public decimal? CostoDiretto { get; set; }
        public decimal? CostoTotale { get; set; }
		/// <summary>
		/// DataAssunzione and DataNascita are non-nullable and read DateTime.MinValue until set;
		/// the two end dates below are nullable.
		/// </summary>
		public DateTime DataAssunzione { get; set; }
		public DateTime? DataLicenziamento { get; set; }
		public DateTime? DataTerminePrevista { get; set; }
		public string Mansioni { get; set; }
		public string Tipologia { get; set; }
		public string CodiceFiscale { get; set; }
		public string Cognome { get; set; }
		public string Nome { get; set; }
		public string Sesso { get; set; }
		public DateTime DataNascita { get; set; }
		public string LuogoNascita { get; set; }
		public string LuogoResidenza { get; set; }
		public string Cittadinanza { get; set; }
        public decimal? CostoINAIL { get; set; }

    }
}
