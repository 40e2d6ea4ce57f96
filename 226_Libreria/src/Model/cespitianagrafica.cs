/*
 * Describes one cespite within an aziendeattivita, classified by a cespitivoci voce and optionally
 * tied to a commessa, cantiere, centro di costo and prima nota. It owns the cespitimovimenti rows
 * that record the events of that cespite. Flags are nullable bools, so null, false and true are
 * three separate states.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public partial class cespitianagrafica
    {
        /// <summary>
        /// The movement list starts empty, so a newly created cespite has no movimenti until some
        /// are added.
        /// </summary>
        public cespitianagrafica()
        {
            this.cespitimovimenti = new List<cespitimovimenti>();
        }

        public int Id { get; set; }
        /// <summary>
        /// IdAttivita and IdVoce are required ints, while the later links are optional.
        /// </summary>
        public int IdAttivita { get; set; }
        public string CodiceCespite { get; set; }
        public string TipoCespite { get; set; }
        public string Descrizione { get; set; }
        public string DescrizioneAggiuntiva { get; set; }
        public string Matricola { get; set; }
        public int IdVoce { get; set; }
        public Nullable<bool> swManutenzione { get; set; }
        public Nullable<bool> swAliquotaRidotta { get; set; }
        public Nullable<decimal> PercentualeIndetraibilita { get; set; }
        public Nullable<decimal> ValoreMaxDetraibile { get; set; }
        public string BeneMinore516 { get; set; }
        public Nullable<bool> swChiuso { get; set; }
        /// <summary>
        /// These four keys are nullable, and each matches a navigation property that is expected to
        /// be null when its key is null.
        /// </summary>
        public Nullable<int> IdCommessa { get; set; }
        public Nullable<int> IdCantiere { get; set; }
        public Nullable<int> IdCentroCosto { get; set; }
        public Nullable<int> IdPrimaNota { get; set; }
        public Nullable<bool> swBeneNonUtilizzato { get; set; }
        public Nullable<bool> swCalcoloSuperIper { get; set; }
        /// <summary>
        /// Nullable whole number of years; null means no value rather than zero.
        /// </summary>
        public Nullable<int> AnniFitto { get; set; }
        public virtual aziendeattivita aziendeattivita { get; set; }
        public virtual cespitivoci cespitivoci { get; set; }
        public virtual aziendeappaltocommessa aziendeappaltocommessa { get; set; }
        public virtual aziendecantieri aziendecantieri { get; set; }
        public virtual centricosto centricosto { get; set; }
        public virtual primanota primanota { get; set; }
        public virtual List<cespitimovimenti> cespitimovimenti { get; set; }
    }
}
