/*
 * Holds one record with a description, an optional parent id, two optional account ids, a short
 * code and a nullable flag. Each setter raises OnPropertyChanged under its own property name.
 * Validation through IDataErrorInfo requires only Descrizione, and the other fields may stay null.
 */
using Libreria;
using System.ComponentModel;
using System.Net.Http.Json;

namespace MenuHotel.Model
{
    /// <summary>
    /// Class Gruppimerce
    /// </summary>
    public class Gruppimerce : ZENRELORModel, IDataErrorInfo
    {
        #region Properties and Attributes

        private int id;
        private string descrizione;
        private int? idparent;
        private int? sottocontovendite;
        private int? sottocontoacquisti;
        private string sigla;
        private bool? swfood;

        public int Id
        {
            get { return this.id; }
            set
            {
                this.id = value;
                this.OnPropertyChanged("Id");
            }
        }

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return this.descrizione; }
            set
            {
                this.descrizione = value;
                this.OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// IdParent is a plain nullable id, and nothing here checks that it refers to an existing
        /// record or differs from Id.
        /// </summary>
        public int? IdParent
        {
            get { return this.idparent; }
            set
            {
                this.idparent = value;
                this.OnPropertyChanged("IdParent");
            }
        }

        public int? SottocontoVendite
        {
            get { return this.sottocontovendite; }
            set
            {
                this.sottocontovendite = value;
                this.OnPropertyChanged("SottocontoVendite");
            }
        }

        public int? SottocontoAcquisti
        {
            get { return this.sottocontoacquisti; }
            set
            {
                this.sottocontoacquisti = value;
                this.OnPropertyChanged("SottocontoAcquisti");
            }
        }

        [LunghezzaMax(5)]
        public string Sigla
        {
            get { return this.sigla; }
            set
            {
                this.sigla = value;
                this.OnPropertyChanged("Sigla");
            }
        }

        public bool? swFood
        {
            get { return this.swfood; }
            set
            {
                this.swfood = value;
                this.OnPropertyChanged("swFood");
            }
        }


        #endregion

        #region IDataErrorInfo

        public string Error
        {
            get { return null; }
        }
        /// <summary>
        /// Each read resets IsValid and then sets it false when Descrizione is null or empty. It
        /// returns "Campo obbligatorio" only when columnName is "Descrizione", so any other column
        /// returns null even while the object is invalid.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msg = "Campo obbligatorio";
                string error = null;

                // string.IsNullOrEmpty lets a description made only of spaces through, and the
                // length attribute on Descrizione is not checked here.
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") error = msg;
                }

                return error;
            }

        }

        #endregion

    }
}
