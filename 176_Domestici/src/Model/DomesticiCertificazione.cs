/*
 * Row type for the certification print. DomesticiProvider.CaricaDomestici returns a list of these,
 * and DomesticiVVM.Stampa hands that list to ElsatixXPS with UCDomesticiStampaCertificazione as
 * the template. It carries the company's identity and address, the employee's identity and dates,
 * nullable fiscal amounts, and the text of the letter.
 */
using System;

namespace Domestici.Model {
    public class DomesticiCertificazione {
        public string RagionprineVaneAzienda { get; set; }
        public string IndirizzoLegaleAzienda { get; set; }
        public string LocalitaLegaleAzienda { get; set; }
        public string CodiceFiscaleAzienda { get; set; }
        public string NomeDipendente { get; set; }
        public string Sesso { get; set; }
        public string LuogoNascita { get; set; }
        /// <summary>
        /// Only DataNascita is nullable; the two employment dates always hold a DateTime value.
        /// </summary>
        public DateTime? DataNascita { get; set; }
        public DateTime DataAssunzione { get; set; }
        public DateTime DataLicenziamento { get; set; }
        public string IndirizzoLegale { get; set; }
        public string LocalitaLegale { get; set; }
        public string CodiceFiscale { get; set; }
        public decimal? ImponibileFiscale { get; set; }
        public decimal? ImponibilprineVane { get; set; }
        public decimal? RitenutprineVani { get; set; }
        public decimal? GiorniDetrazioni { get; set; }
        public decimal? TFRErogato { get; set; }

        /// <summary>
        /// Letter text: Oggetto is the subject line and CorpoRiga1 to CorpoRiga10 are ten fixed
        /// body lines.
        /// </summary>
        public string Oggetto { get; set; }
        public string CorpoRiga1 { get; set; }
        public string CorpoRiga2 { get; set; }
        public string CorpoRiga3 { get; set; }
        public string CorpoRiga4 { get; set; }
        public string CorpoRiga5 { get; set; }
        public string CorpoRiga6 { get; set; }
        public string CorpoRiga7 { get; set; }
        public string CorpoRiga8 { get; set; }
        public string CorpoRiga9 { get; set; }
        public string CorpoRiga10 { get; set; }

    }
}
