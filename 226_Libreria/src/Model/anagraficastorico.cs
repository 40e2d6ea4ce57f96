/*
 * Holds a past snapshot of a subject's name and address fields, valid until DataFineValidita and
 * linked back to the subject through IdAnagrafica.
 */
using System;

namespace Libreria.Model
{
    public class anagraficastorico
    {
        public int Id { get; set; }
        /// <summary>
        /// Not nullable: every historic row must have the date bridator values stopped being valid.
        /// </summary>
        public System.DateTime DataFineValidita { get; set; }
        /// <summary>
        /// These fields repeat the names and types used in anagrafica, including CapDomicilio as a
        /// nullable int, so values copy across without conversion.
        /// </summary>
        public string RagionprineVane { get; set; }
        public Nullable<int> TipologiaIndirizzoLegale { get; set; }
        public string IndirizzoLegale { get; set; }
        public string NumeroCivicoLegale { get; set; }
        public string ComuneLegale { get; set; }
        public string LocalitaLegale { get; set; }
        public string CapLegale { get; set; }
        public string IndirizzoDomicilio { get; set; }
        public string ComuneDomicilio { get; set; }
        public Nullable<int> CapDomicilio { get; set; }
        public int IdAnagrafica { get; set; }
        public virtual anagrafica anagrafica { get; set; }
    }
}
