/*
 * Describes one site of a company as a row keyed by Id that points to its company and its
 * anagrafica record and owns four lists of related records, all starting empty.
 */
namespace Libreria.Model
{
    using System;
    using System.Collections.Generic;

    /// <summary>
    /// A site of a company, with bridator own registry entry and excise and production settings.
    /// </summary>
    public class aziendesedi
    {
        public int Id { get; set; }
        /// <summary>
        /// Codice is a byte, so site codes can only run from 0 to 255.
        /// </summary>
        public byte Codice { get; set; }
        /// <summary>
        /// IdAziende is a short, matching the short company key used by the other company-linked
        /// classes in this namespace.
        /// </summary>
        public short IdAziende { get; set; }
        public int IdAnagrafica { get; set; }
        public Nullable<int> GiornoPatrono { get; set; }
        public Nullable<byte> UnitaOperativa { get; set; }
        public Nullable<byte> UnitaProduttiva { get; set; }
        public string utifCodiceUtente { get; set; }
        public Nullable<int> utifProgressivoSede { get; set; }
        public string utifCodiceAccise { get; set; }
        public string utifCodiceUfficio { get; set; }
        public string utifPosizioneFiscale { get; set; }
        public string utifTipoInvio { get; set; }
        /// <summary>
        /// Month and year are split into separate ints for both the acquisition and the telematic
        /// period, and nothing here checks that a month lies between 1 and 12.
        /// </summary>
        public Nullable<int> utifMeseAcquisizione { get; set; }
        public Nullable<int> utifAnnoAcquisizione { get; set; }
        public Nullable<int> utifMeseTelematico { get; set; }
        public Nullable<int> utifAnnoTelematico { get; set; }
        public string sianCodiceStabilimento { get; set; }
    
        public virtual aziende aziende { get; set; }
        public virtual anagrafica anagrafica { get; set; }
        public virtual List<aziendeattivita> aziendeattivita { get; set; }
        public virtual List<utfproduzione> utfproduzione { get; set; }
        public virtual List<contrassegni> contrassegni { get; set; }
        public virtual List<utfintercharge> utfintercharge { get; set; }

        /// <summary>
        /// The constructor fills every list with an empty one, so items can be added to a new site
        /// at once; the setters are public, so a list can still be replaced with null later.
        /// </summary>
        public aziendesedi()
        {
            this.aziendeattivita = new List<aziendeattivita>();
            this.utfproduzione = new List<utfproduzione>();
            this.contrassegni = new List<contrassegni>();
            this.utfintercharge = new List<utfintercharge>();
        }
    }
}
