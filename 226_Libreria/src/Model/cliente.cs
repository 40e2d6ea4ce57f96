/*
 * Holds one set of licence, activation, access and limit settings, such as licence number, number
 * of workstations and yearly cedolini count; the class has no navigation properties.
 */
using System;

namespace Libreria.Model
{
    public partial class cliente
    {
        /// <summary>
        /// A byte key, so the values range from 0 to 255.
        /// </summary>
        public byte Id { get; set; }
        public string RagionprineVane { get; set; }
        public int LicenzaUso { get; set; }
        /// <summary>
        /// Also a byte, so at most 255 postazioni can be stored.
        /// </summary>
        public byte NrPostazioni { get; set; }
        public string CodiceInternet { get; set; }
        public string PasswordInternet { get; set; }
        public string Attivazione { get; set; }
        public Nullable<bool> swScaricoTabelle { get; set; }
        public string CodiceEdotto { get; set; }
        public string PasswordEdotto { get; set; }
        public Nullable<int> NumeroCedoliniAnno { get; set; }
        public Nullable<bool> swPasswordObbligatoria { get; set; }
        public Nullable<bool> swLogAccessi { get; set; }
        public Nullable<System.DateTime> DataUltimaCopia { get; set; }
        public string SerialeAttivazione { get; set; }
        /// <summary>
        /// swCloud and NumeroAziendeGaeDocumenti have the same names and types as in
        /// clientiinterno; nothing in either class keeps them in step.
        /// </summary>
        public Nullable<bool> swCloud { get; set; }
        public Nullable<int> NumeroAziendeGaeDocumenti { get; set; }
    }
}
