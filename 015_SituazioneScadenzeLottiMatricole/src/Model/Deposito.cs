/*
 * A plain depot record with a code, a description, an optional IdAziendeAttivita link and ten
 * department labels.
 */
namespace SituazioneScadenzeLottiMatricole.Model
{
    public class Deposito
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public int? IdAziendeAttivita { get; set; }
        /// <summary>
        /// Reparto01 to Reparto10 share their 01–10 suffixes with the QuantitaReparto properties of
        /// Movimentihaccp and ListaMovimentiEsistenze. Unset labels stay null.
        /// </summary>
        public string Reparto01 { get; set; }
        public string Reparto02 { get; set; }
        public string Reparto03 { get; set; }
        public string Reparto04 { get; set; }
        public string Reparto05 { get; set; }
        public string Reparto06 { get; set; }
        public string Reparto07 { get; set; }
        public string Reparto08 { get; set; }
        public string Reparto09 { get; set; }
        public string Reparto10 { get; set; }

        #region Constructors

        public Deposito() { }

        #endregion
    }

}
