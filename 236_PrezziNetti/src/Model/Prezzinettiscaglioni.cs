/*
 * One tier row under a Prezzinettiarticoli row, tied to it by IdPrezziNettiArticoli and carrying a
 * nullable quantity and price. Setters store the value and then call OnPropertyChanged with the
 * property's name. Validation through IDataErrorInfo checks only the parent id.
 */
using System.ComponentModel;
using Libreria;

namespace PrezziNetti.Model
{
    public class Prezzinettiscaglioni : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private int idprezzinettiarticoli;
        public int IdPrezziNettiArticoli
        {
            get { return idprezzinettiarticoli; }
            set
            {
                idprezzinettiarticoli = value;
                OnPropertyChanged("IdPrezziNettiArticoli");
            }
        }

        private decimal? quantitascaglione;
        /// <summary>
        /// Nullable and not checked by the indexer, so an empty quantity still passes validation.
        /// </summary>
        [CifreIntere(7), CifreDecimali(5)]
        public decimal? QuantitaScaglione
        {
            get { return quantitascaglione; }
            set
            {
                quantitascaglione = value;
                OnPropertyChanged("QuantitaScaglione");
            }
        }

        private decimal? prezzoscaglione;
        [CifreIntere(9), CifreDecimali(6)]
        public decimal? PrezzoScaglione
        {
            get { return prezzoscaglione; }
            set
            {
                prezzoscaglione = value;
                OnPropertyChanged("PrezzoScaglione");
            }
        }

        public string Error { get { return null; } }
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msgCampoObbligatorio = "Campo obbligatorio";

                string result = null;

                // A parent id of 0, the int default, counts as missing, so a tier passes only once
                // it carries its article row's id. IsValid goes false on any call, but the message
                // is returned only when the column is IdPrezziNettiArticoli.
                if (this.IdPrezziNettiArticoli == 0)
                {
                    IsValid = false;
                    { if (columnName == "IdPrezziNettiArticoli") { result = msgCampoObbligatorio; } }
                }

                return result;
            }
        }
    }
}
