/*
 * Holds one production entry for a site identified by IdSede, with a date, capacity, grade, a
 * one-character Contrassegno and a quantity. Setters raise OnPropertyChanged by name. The
 * IDataErrorInfo indexer requires IdSede, DataProduzione, Capacita, Grado and Quantita, and uses
 * the type defaults as the missing value.
 */
using System;
using System.ComponentModel;
using Libreria;

namespace Accise.Model
{
    public class Utfproduzione : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idsede;
        /// <summary>
        /// Non-nullable, so an unset date holds DateTime.MinValue, which the indexer reads as
        /// missing.
        /// </summary>
        private DateTime dataproduzione;
        private decimal capacita;
        private decimal grado;
        private string contrassegno;
        private int? quantita;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdSede
        {
            get => idsede;
            set
            {
                idsede = value;
                OnPropertyChanged("IdSede");
            }
        }

        public DateTime DataProduzione
        {
            get => dataproduzione;
            set
            {
                dataproduzione = value;
                OnPropertyChanged("DataProduzione");
            }
        }

        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Capacita
        {
            get => capacita;
            set
            {
                capacita = value;
                OnPropertyChanged("Capacita");
            }
        }

        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Grado
        {
            get => grado;
            set
            {
                grado = value;
                OnPropertyChanged("Grado");
            }
        }

        [Libreria.LunghezzaMax(1)]
        public string Contrassegno
        {
            get => contrassegno;
            set
            {
                contrassegno = value;
                OnPropertyChanged("Contrassegno");
            }
        }

        [Libreria.CifreIntere(4)]
        public int? Quantita
        {
            get => quantita;
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
            }
        }

        public string Error { get => null; }

        /// <summary>
        /// Five checks run on every call and any failure clears IsValid, while only the asked
        /// column gets a message. Contrassegno is not checked, so it may stay null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Obbligo inserimento di tutti i campi obbligatori
                IsValid = true;
                string msgcampoobbligatorio = "Campo obbligatorio";
                string mesaggio = null;
                if(IdSede == 0)
                {
                    IsValid = false;
                    if (columnName == "IdSede") mesaggio = msgcampoobbligatorio;
                }
                // A new instance starts at DateTime.MinValue, so it fails here until a date is
                // assigned.
                if (DataProduzione == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataProduzione") mesaggio = msgcampoobbligatorio;
                }
                // Decimal equality ignores scale, so 0, 0.0 and 0.00 all count as missing here and
                // in the Grado check below.
                if (Capacita == 0.00m)
                {
                    IsValid = false;
                    if (columnName == "Capacita") mesaggio = msgcampoobbligatorio;
                }
                if (Grado == 0.00m)
                {
                    IsValid = false;
                    if (columnName == "Grado") mesaggio = msgcampoobbligatorio;
                }
                // Quantita is int?, so a null quantity compares false and passes, while an
                // explicit 0 is flagged.
                if (Quantita == 0)
                {
                    IsValid = false;
                    if (columnName == "Quantita") mesaggio = msgcampoobbligatorio;
                }

                return mesaggio;
            }

        }
    }
}
