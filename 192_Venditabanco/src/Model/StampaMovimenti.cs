/*
 * Plain data holder for one movement row, with auto-properties only and no validation, defaults or
 * change notification, so each value is kept exactly as assigned and the nullable ones may stay
 * null.
 */
using System;

namespace Venditabanco.Model
{
    public class StampaMovimenti
    {
        public String Id { get; set; }
        public String Username { get; set; }
        public DateTime DataMovimento { get; set; }
        public int NumeroMovimento { get; set; }
        public String TipoMovimento { get; set; }
        public string? TipoIncasso { get; set; }
        public decimal Importo { get; set; }
        public String? DescrizioneMovimento { get; set; }
        public String? Utente { get; set; }
        public DateTime? DataRegistrazione { get; set; }
        public String? OraRegistrazione { get; set; }
        public String? swStato { get; set; }
    }
}
