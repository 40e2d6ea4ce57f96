/*
 * Models one quantity tier of a discount band: a threshold quantity plus up to three discount
 * values, all nullable decimals. Its setters follow the same store-then-notify pattern as the
 * other models. The IDataErrorInfo members accept every value, always resetting IsValid to true
 * and returning null.
 */
using System;
using System.ComponentModel;
using Libreria;

namespace FasceSconto.Model
{
    public class Scontimagazzinosconti : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idscontimagazzino;
        private decimal? quantitascaglione;
        private decimal? sconto01;
        private decimal? sconto02;
        private decimal? sconto03;

        public int Id
        {
            get { return id; }
            set { this.id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// Non-nullable int with the same type as Scontimagazzino.Id. A new tier carries 0 here
        /// until it is set.
        /// </summary>
        public int IdScontiMagazzino
        {
            get { return idscontimagazzino; }
            set { this.idscontimagazzino = value; OnPropertyChanged("IdScontiMagazzino"); }
        }

        /// <summary>
        /// The tier quantity carries attribute values 7 and 5, wider than the 3 and 2 on each
        /// discount field.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(5)]
        public decimal? QuantitaScaglione
        {
            get { return quantitascaglione; }
            set { this.quantitascaglione = value; OnPropertyChanged("QuantitaScaglione"); }
        }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? Sconto01
        {
            get { return sconto01; }
            set { this.sconto01 = value; OnPropertyChanged("Sconto01"); }
        }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? Sconto02
        {
            get { return sconto02; }
            set { this.sconto02 = value; OnPropertyChanged("Sconto02"); }
        }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? Sconto03
        {
            get { return sconto03; }
            set { this.sconto03 = value; OnPropertyChanged("Sconto03"); }
        }

        public string Error
        {
            get { return null; }
        }

        public string this[String columnName]
        {
            get
            {
                IsValid = true;

                string result = null;

                return result;
            }
        }
    }
}
