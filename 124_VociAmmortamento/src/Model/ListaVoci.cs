using Libreria;

namespace VociAmmortamento.Model
{


    /// <summary>
    /// Model che rappresenta la lista delle voci di ammortamento
    /// </summary>

    public class ListaVoci : ZENRELORModel
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// Aliquota and the year limits are nullable, so items without a rate still appear in the
        /// list.
        /// </summary>
        public decimal? Aliquota { get; set; }
        public int? AnnoMinimo { get; set; }
        public int? AnnoMassimo { get; set; }
    }

}
