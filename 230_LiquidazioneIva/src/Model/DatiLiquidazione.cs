/*
 * Holds three non-nullable opening credit amounts, each raising a change notification on set, and
 * takes part in IDataErrorInfo validation without ever reporting an error.
 */
using System.ComponentModel;
using Libreria;

namespace LiquidazioneIva.Model
{
    public class DatiLiquidazione : ZENRELORModel, IDataErrorInfo
    {
        private decimal creditocostoprecedente;
        private decimal creditoivainiziale;
        private decimal creditoivainizialeutilizzabile;
      
        public decimal CreditoCostoPrecedente { get { return creditocostoprecedente; } set { creditocostoprecedente = value; OnPropertyChanged("CreditoCostoPrecedente"); } }
        public decimal CreditoIvaIniziale { get { return creditoivainiziale; } set { creditoivainiziale = value; OnPropertyChanged("CreditoIvaIniziale"); } }
        public decimal CreditoIvaInizialeUtilizzabile { get { return creditoivainizialeutilizzabile; } set { creditoivainizialeutilizzabile = value; OnPropertyChanged("CreditoIvaInizialeUtilizzabile"); } }

        /// <summary>
        /// Returning null from Error and from the indexer, for every column name, tells
        /// IDataErrorInfo consumers that no value is in error.
        /// </summary>
        public string Error => null;
        public string this[string columnName] => null;
    }
}
