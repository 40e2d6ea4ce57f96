/*
 * A flat row that pairs one parent item with one child item. The parent side carries document
 * date, depot, lot, quantity and package count. The child side carries its own lot and quantity.
 */
using System;


namespace SituazioneScadenzeLottiMatricole.Model
{
    public class ElencoProduzione
    {
      
        public string CodiceArticoloPadre { get; set; }
        public string DescrizioneArticoloPadre { get; set; }

        /// <summary>
        /// Not nullable, so an unset date reads as DateTime.MinValue rather than null.
        /// </summary>
        public DateTime DataDocumento { get; set; }
        public string Deposito { get; set; }
        public string LottoPadre { get; set; }
        public decimal? QuantitaPadre{ get; set; }
        public decimal? NumeroColliPadre{ get; set; }

        public string CodiceArticoloFiglio { get; set; }
        public string DescrizioneArticoloFiglio { get; set; }
        public string LottoFiglio { get; set; }
        public decimal? QuantitaFiglio { get; set; }
       
       
        #region Constructors

        public ElencoProduzione()
        {
        }

        #endregion
    }

}
