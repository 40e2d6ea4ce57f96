/*
 * Per-client row keyed by licence, VAT number and database, holding two nullable year-specific
 * Cedolini counts and one nullable date.
 */
using System;

namespace ClientiInterno.Model
{
    public class Cedolini
    {
        public string LicenzaUso { get; set; }
        public string PartitaIVA { get; set; }
        public string Cliente { get; set; }
        public string Database { get; set; }
        public int? Cedolini2023 { get; set; }
        public int? Cedolini2024 { get; set; }
        public DateTime? Data2024 { get; set; }

    }
}
