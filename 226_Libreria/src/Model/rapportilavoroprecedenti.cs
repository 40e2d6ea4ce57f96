/*
 * Keeps a person's previous employment at a company, with its end date and the tax figures carried
 * from it. IdAzienda is a short and IdAnagrafica an int, and each sits beside a reference to the
 * related object.
 */
using System;

namespace Libreria.Model
{
    public class rapportilavoroprecedenti
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public int IdAnagrafica { get; set; }
        public DateTime DataLicenziamento { get; set; }
        /// <summary>
        /// DataLicenziamento is required but DataAssunzione is nullable, so a record can exist with
        /// only the end date known.
        /// </summary>
        public DateTime? DataAssunzione { get; set; }
        public string CodiceFiscaleAzienda { get; set; }
        public int? TipoPassaggio { get; set; }
        public int? GiorniDetrazioni { get; set; }
        public decimal ImponibileFiscale { get; set; }
        public decimal? RitenutaOrdinaria { get; set; }
        public decimal? RitenutaRegionale { get; set; }
        public decimal? RitenutaComunale { get; set; }
        public int? ImponibilprineVane { get; set; }
        public int? ImponibileIvsAggiuntivo { get; set; }
        public decimal? RitenutaComunaleAcconto { get; set; }
        public decimal? ImponibilePremi { get; set; }
        public decimal? RitenutaPremi { get; set; }
        public decimal? BonusDL662014 { get; set; }
        /// <summary>
        /// As a nullable bool this has three states: true, false, or null when not stated.
        /// </summary>
        public bool? swTempoDeterminato { get; set; }
        public decimal? BonusDL32020 { get; set; }
        public int? GiorniDetrazioniSecondoSemestre { get; set; }
        public decimal? CompensoSportivo { get; set; }
        public virtual aziende aziende { get; set; }
        public virtual anagrafica anagrafica { get; set; }
    }
}
