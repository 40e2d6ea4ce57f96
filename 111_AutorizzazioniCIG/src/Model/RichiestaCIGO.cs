/*
 * Per-worker request data: residence and contacts, qualification and duties, contractual hours and
 * part-time figures, a six-month event with its date, then personal and birth details, hire date
 * and education. Every member is a plain auto-property, and nothing checks the members against
 * each other.
 */
using System;

namespace AutorizzazioniCIG.Model
{
    public class RichiestaCIGO
    {
        public string CodiceFiscale { get; set; }
        public string ProvinciaResidenza { get; set; }
        public string ComuneResidenza { get; set; }
        public string ComuneDomicilio { get; set; }
        public string CapDomicilio { get; set; }
        public string IndirizzoDomicilio { get; set; }
        public string Email { get; set; }
        public string Telefono { get; set; }
        public string Qualifica { get; set; }
        public string DescrizioneQualifica { get; set; }
        public string Mansioni { get; set; }
        public int OrarioContrattuale { get; set; }
        public string TipoOrario { get; set; }
        /// <summary>
        /// The percentages are ints, so fractional values cannot be held, and nothing limits them
        /// to 0–100.
        /// </summary>
        public int PercentualePartime { get; set; }
        public string EventoSeiMesi { get; set; }
        /// <summary>
        /// DataEvento is not nullable, so an event date that was never set reads as
        /// DateTime.MinValue.
        /// </summary>
        public DateTime DataEvento { get; set; }
        public int PercentualePartimeSemestre { get; set; }
        public int NumeroMesiSemestre { get; set; }

        public string Cognome { get; set; }
        public string Nome { get; set; }
        public string Sesso { get; set; }
        public DateTime DataNascita { get; set; }
        public string CodiceComuneNascita { get; set; }
        public string CodiceProvinciaNascita { get; set; }
        public string CodiceNazioneNascita { get; set; }
        public DateTime DataAssunzione { get; set; }
        public string TitoloStudio { get; set; }
    }
}
