/*
 * A stock row with an editable quantity to unload beside Esistenza, extending ZENRELORModel from
 * Libreria.
 */
using System;
using Libreria;

namespace SituazioneScadenzeLottiMatricole.Model
{
    public class ListaScarico : ZENRELORModel
    {
        #region Fields
        /// <summary>
        /// Backing field for QuantitaDaScaricare, the only property here that calls
        /// OnPropertyChanged. Setting any other property raises no notification.
        /// </summary>
        private Nullable<decimal> quantitadascaricare;
        #endregion
        public int IdArticolo { get; set; }
        public string CodiceArticolo { get; set; }
        public string DescrizioneArticolo { get; set; }
        public string Produttore { get; set; }
        public string UnitaMisura { get; set; }
        public Nullable<System.DateTime> DataCarico { get; set; }
        public string NumeroCarico { get; set; }
        public string Fornitore { get; set; }
        public DateTime? DataScadenza { get; set; }
        public string Lotto { get; set; }
        public string Matricola { get; set; }
        public Nullable<decimal> Esistenza { get; set; }
        /// <summary>
        /// The setter notifies on every assignment, even when the value is unchanged. Nothing here
        /// caps the value at Esistenza or rejects negatives.
        /// </summary>
        public Nullable<decimal> QuantitaDaScaricare { get => quantitadascaricare; set { quantitadascaricare = value; OnPropertyChanged("QuantitaDaScaricare"); } }
        public int Ordine { get; set; }
    }
}
