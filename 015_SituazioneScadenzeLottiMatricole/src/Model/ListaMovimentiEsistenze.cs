/*
 * A plain row holding depot, product group, item, load document, lot and serial fields, with an
 * Esistenza quantity and ten department quantities. Every property carries an OrdineClasse
 * attribute from Libreria. The Valore numbers run 1 to 24 in declaration order, with no gaps or
 * repeats.
 */
using System;
using Libreria;

namespace SituazioneScadenzeLottiMatricole.Model
{
    public class ListaMovimentiEsistenze
    {        
        [OrdineClasse(Valore = 1)]
        public string Deposito{ get; set; }
        [OrdineClasse(Valore = 2)]
        public string GruppoMerceologico{ get; set; }
        [OrdineClasse(Valore = 3)]
        public string CodiceArticolo{ get; set; }
        [OrdineClasse(Valore = 4)]
        public string DescrizioneArticolo{ get; set; }
        [OrdineClasse(Valore = 5)]
        public string Produttore{ get; set; }
        [OrdineClasse(Valore = 6)]
        public string UnitaMisura{ get; set; }
        /// <summary>
        /// DataCarico and DataScadenza are nullable, so a row without a load or expiry date keeps
        /// null rather than a default date.
        /// </summary>
        [OrdineClasse(Valore = 7)]
        public DateTime? DataCarico{ get; set; }
        [OrdineClasse(Valore = 8)]
        public string NumeroCarico{ get; set; }
        [OrdineClasse(Valore = 9)]
        public string Fornitore{ get; set; }
        [OrdineClasse(Valore = 10)]
        public DateTime? DataScadenza{ get; set; }
        [OrdineClasse(Valore = 11)]
        public string Lotto{ get; set; }
        [OrdineClasse(Valore = 12)]
        public string Matricola{ get; set; }
        [OrdineClasse(Valore = 13)]
        public decimal? Esistenza{ get; set; }
        /// <summary>
        /// Ordine sits at Valore 14, between Esistenza and the department quantities. Because it is
        /// not nullable, it reads 0 when unset.
        /// </summary>
        [OrdineClasse(Valore = 14)]
        public int Ordine{ get; set; }
        /// <summary>
        /// QuantitaReparto01 to QuantitaReparto10 take Valore 15 to 24, so the suffix plus 14 gives
        /// the Valore (for example, QuantitaReparto03 is 17). Inserting a property here shifts that
        /// pattern.
        /// </summary>
        [OrdineClasse(Valore = 15)]
        public decimal? QuantitaReparto01{ get; set; }
        [OrdineClasse(Valore = 16)]
        public decimal? QuantitaReparto02{ get; set; }
        [OrdineClasse(Valore = 17)]
        public decimal? QuantitaReparto03{ get; set; }
        [OrdineClasse(Valore = 18)]
        public decimal? QuantitaReparto04{ get; set; }
        [OrdineClasse(Valore = 19)]
        public decimal? QuantitaReparto05{ get; set; }
        [OrdineClasse(Valore = 20)]
        public decimal? QuantitaReparto06{ get; set; }
        [OrdineClasse(Valore = 21)]
        public decimal? QuantitaReparto07{ get; set; }
        [OrdineClasse(Valore = 22)]
        public decimal? QuantitaReparto08{ get; set; }
        [OrdineClasse(Valore = 23)]
        public decimal? QuantitaReparto09{ get; set; }
        [OrdineClasse(Valore = 24)]
        public decimal? QuantitaReparto10{ get; set; }

        #region Constructors

        public ListaMovimentiEsistenze()
        {
        }

        #endregion
    }

}
