/*
 * Records one event of a cespite, such as a purchase or sale, with its date, document, optional
 * clifor, IVA protocol numbers, value and rate, and optionally links it to a prima nota row.
 */
using System;

namespace Libreria.Model
{
    public partial class cespitimovimenti
    {
        public int Id { get; set; }
        public int IdCespite { get; set; }
        public string TipoMovimento { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// DataMovimento is required, while DataInizioUtilizzo is optional, so the start of use can
        /// be missing even when the movement date is set.
        /// </summary>
        public System.DateTime DataMovimento { get; set; }
        public string NumeroDocumento { get; set; }
        public Nullable<int> IdClifor { get; set; }
        public Nullable<int> ProtocolloIva { get; set; }
        public Nullable<int> ProtocolloIvaBis { get; set; }
        /// <summary>
        /// ValoreMovimento is required; ValoreTerreno is optional and stored alone.
        /// </summary>
        public decimal ValoreMovimento { get; set; }
        public Nullable<decimal> ValoreTerreno { get; set; }
        /// <summary>
        /// Only records whether the land value is included in ValoreMovimento; the class does not
        /// add or subtract ValoreTerreno itself.
        /// </summary>
        public Nullable<bool> swValoreTerrenoIncluso { get; set; }
        public Nullable<decimal> Aliquota { get; set; }
        /// <summary>
        /// Stored next to Aliquota, with no logic here; the class does not change Aliquota based on
        /// this flag.
        /// </summary>
        public Nullable<bool> swAliquotaManuale { get; set; }
        public Nullable<bool> swVenditaParziale { get; set; }
        public Nullable<bool> swRegistro { get; set; }
        public Nullable<int> IdPrimaNota { get; set; }
        public Nullable<System.DateTime> DataInizioUtilizzo { get; set; }
        public virtual cespitianagrafica cespitianagrafica { get; set; }
        public virtual clifor clifor { get; set; }
        public virtual primanota primanota { get; set; }
    }
}
