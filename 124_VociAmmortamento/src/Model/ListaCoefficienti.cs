/*
 * Flat row joining group, species and voice identifiers, ordering keys and descriptions with one
 * coefficient's rate and year limits.
 */
using Libreria;

namespace VociAmmortamento.Model
{


    /// <summary>
    /// Model che rappresenta la lista delle voci di ammortamento con i coefficienti
    /// </summary>

    public class ListaCoefficienti : ZENRELORModel
    {
        /// <summary>
        /// Auto-properties raise no change notification, so bindings do not see edits made after
        /// the row is shown.
        /// </summary>
        public string GruppoOrdine { get; set; }
        public string SpecieOrdine { get; set; }
        public string VoceOrdine { get; set; }
        public int IdGruppo { get; set; }
        public int IdSppecie { get; set; }
        public int IdVoce { get; set; }
        public string Tipo { get; set; }
        public string Codice { get; set; }
        public string DescrizioneGruppo { get; set; }
        public string DescrizioneSpecie { get; set; }
        public string DescrizioneVoce { get; set; }
        public decimal? Aliquota { get; set; }
        public int? AnnoMinimo { get; set; }
        public int? AnnoMassimo { get; set; }
    }

}
