/*
 * Records one document for a clifor within an azienda and Esercizio, with the amounts,
 * percentages, payment figures and optional prima nota link used for its withholding and
 * contributions. All figures are stored as given; the class does not compute any amount from
 * another. For example, BaseImponibile is not derived from Onorario and AltreSpese.
 */
using System;

namespace Libreria.Model
{
    public partial class certificazioni
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public int Esercizio { get; set; }
        public string TipoSoggetto { get; set; }
        /// <summary>
        /// Required, unlike IdPrimaNota, so every certificazione names a clifor.
        /// </summary>
        public int IdClifor { get; set; }
        public System.DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string Tributo { get; set; }
        public string Causale { get; set; }
        public Nullable<decimal> Onorario { get; set; }
        public Nullable<decimal> AltreSpese { get; set; }
        public Nullable<decimal> BaseImponibile { get; set; }
        /// <summary>
        /// Percentages are decimal?, so fractional rates fit, and null is distinct from a zero
        /// rate.
        /// </summary>
        public Nullable<decimal> PercentualeRitenutaAcconto { get; set; }
        public Nullable<decimal> NonSoggettoRitenuta { get; set; }
        public Nullable<decimal> PercentualeContributoCassa { get; set; }
        public Nullable<decimal> RegimeConvenzionale { get; set; }
        public string CodiceIva { get; set; }
        public string CodiceIvaSpeseAnticipate { get; set; }
        public Nullable<decimal> SpeseAnticipate { get; set; }
        public Nullable<decimal> PercentualeEnasarco { get; set; }
        public Nullable<decimal> Rimborsi { get; set; }
        /// <summary>
        /// DataVersamento, ImportoVersato, ImportoSospeso and Interessi are all optional and
        /// independent, so a payment date can be present without an amount and the other way round.
        /// </summary>
        public Nullable<System.DateTime> DataVersamento { get; set; }
        public Nullable<decimal> ImportoVersato { get; set; }
        public Nullable<decimal> ImportoSospeso { get; set; }
        public Nullable<decimal> Interessi { get; set; }
        public Nullable<int> IdPrimaNota { get; set; }
        public Nullable<decimal> BaseImponibileEnasarco { get; set; }
        public Nullable<decimal> Enasarco { get; set; }
        public Nullable<decimal> BaseImponibileCassa { get; set; }
        /// <summary>
        /// Separate from Esercizio, so the Enasarco year can differ from the document's own year.
        /// </summary>
        public Nullable<int> EsercizioEnasarco { get; set; }
        public Nullable<bool> swNoCalcoloEnasarco { get; set; }
        public Nullable<decimal> ContributoENPAMMensile { get; set; }
        public Nullable<decimal> ContributoENPAMConguaglio { get; set; }
        /// <summary>
        /// A second contribution percentage and base alongside PercentualeContributoCassa and
        /// BaseImponibileCassa; the two pairs are stored separately.
        /// </summary>
        public Nullable<decimal> PercentualeContributoCassa02 { get; set; }
        public Nullable<decimal> BaseImponibileCassa02 { get; set; }
        public virtual aziende aziende { get; set; }
        public virtual clifor clifor { get; set; }
        /// <summary>
        /// Two references of the same type, told apart by name: the suffixed one goes with
        /// CodiceIvaSpeseAnticipate, the plain one with CodiceIva.
        /// </summary>
        public virtual codiciiva codiciiva { get; set; }
        public virtual codiciiva codiciiva_CodiceIvaSpeseAnticipate { get; set; }
        public virtual primanota primanota { get; set; }
    }
}
