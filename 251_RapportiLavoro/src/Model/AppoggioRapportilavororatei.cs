/*
 * Flat data holder linked to a parent record by IdRapportoLavoro, with no logic of its own.
 * Pratica, Tipo, MesiApplicazione and Situazione are non-nullable strings with no initializer, so
 * they start as null on a new instance.
 */
namespace RapportiLavoro.Model
{
    public class AppoggioRapportilavororatei
    {
        public int Id { get; set; }
        public int IdRapportoLavoro { get; set; }
        public string Pratica { get; set; }
        public string? Descrizione { get; set; }
        public string Tipo { get; set; }
        public int? MeseInizio { get; set; }
        public string MesiApplicazione { get; set; }
        public string Situazione { get; set; }
        public decimal ImportoComplessivo { get; set; }
        public int? NumeroRate { get; set; }
        public decimal? ImportoRata { get; set; }
        /// <summary>
        /// Nothing ties RateOperate or ImportoOperato to NumeroRate and ImportoRata; callers must
        /// keep them consistent.
        /// </summary>
        public int? RateOperate { get; set; }
        public decimal? ImportoOperato { get; set; }
        public int? VoceCedolino { get; set; }
        public bool? swDetrazioneImponibilprineVane { get; set; }
        public bool? swDetrazioneImponibileFiscale { get; set; }
        public int? AnnoInizio { get; set; }
        public int? IdRiferimento { get; set; }
    }
}
