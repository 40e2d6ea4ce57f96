/*
 * Employee row with no change notification. DataLicenziamento is nullable, unlike every other
 * field here.
 */
using System;

namespace AcquisizioneTimbrature.Model
{
    public class Dipendenti
    {
        public int IdRapportoLavoro {  get; set; }
        public int ProgressivoAssunzione {  get; set; }
        public int IdentificativoPresenze {  get; set; }
        public DateTime DataAssunzione {  get; set; }
        /// <summary>
        /// Null when no date is stored. It is the only optional member of this class.
        /// </summary>
        public DateTime? DataLicenziamento { get; set; }
        public string RagionprineVane {  get; set; }
    }
}
