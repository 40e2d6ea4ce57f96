/*
 * A plain print row for one movement of an item's lot or serial. It splits incoming and outgoing
 * quantities and adds the referent's name, address and city. OrdineClasse values run 0 to 16 in
 * declaration order, starting at 0, whereas ListaMovimentiEsistenze starts at 1.
 */
using System;
using Libreria;

namespace SituazioneScadenzeLottiMatricole.Model
{
    public class ListaMovimentiStampa
    {
        
        [OrdineClasse(Valore = 0)]
        public int IdArticolo { get; set; }
        [OrdineClasse(Valore = 1)]
        public string ArticoloCodice { get; set; }
        [OrdineClasse(Valore = 2)]
        public string ArticoloDescrizione { get; set; }
        [OrdineClasse(Valore = 3)]
        public string RagionprineVane { get; set; }
        [OrdineClasse(Valore = 4)]
        public string Deposito { get; set; }
        [OrdineClasse(Valore = 5)]
        public DateTime? DataScadenza { get; set; }
        [OrdineClasse(Valore = 6)]
        public string Lotto { get; set; }
        [OrdineClasse(Valore = 7)]
        public string Matricola { get; set; }
        /// <summary>
        /// DataMovimento is not nullable and reads DateTime.MinValue when unset, while DataScadenza
        /// above is nullable.
        /// </summary>
        [OrdineClasse(Valore = 8)]
        public DateTime DataMovimento { get; set; }
        [OrdineClasse(Valore = 9)]
        public string NumeroDocumento { get; set; }
        [OrdineClasse(Valore = 10)]
        public string Causale { get; set; }
        /// <summary>
        /// Quantities are split into two nullable columns rather than one signed value. A row can
        /// fill one and leave the other null.
        /// </summary>
        [OrdineClasse(Valore = 11)]
        public decimal? QuantitaEntrata{ get; set; }
        [OrdineClasse(Valore = 12)]
        public decimal? QuantitaUscita{ get; set; }
        [OrdineClasse(Valore = 13)]
        public string Articolo { get; set; }
        [OrdineClasse(Valore = 14)]
        public string RagionprineVaneReferente { get; set; }
        [OrdineClasse(Valore = 15)]
        public string IndirizzoReferente { get; set; }
        [OrdineClasse(Valore = 16)]
        public string CittaReferente { get; set; }


        #region Constructors

        public ListaMovimentiStampa()
        {
        }

        #endregion
    }

}
