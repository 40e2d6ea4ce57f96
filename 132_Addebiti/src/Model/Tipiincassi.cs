/*
 * Holds one collection-type record with description, numeric codes and optional flags, and
 * implements IDataErrorInfo for binding validation. Setters store their value and raise change
 * notification through the inherited OnPropertyChanged. The indexer recomputes the inherited
 * IsValid flag on each call.
 */
using Libreria;
using System.ComponentModel;

namespace Addebiti.Model
{
    /// <summary>
    /// Payment type; only bridator description is required.
    /// </summary>
    public class Tipiincassi : ZENRELORModel, IDataErrorInfo
    {
        int id;
        string descrizione;
        /// <summary>
        /// Nullable byte: either null or a value from 0 to 255.
        /// </summary>
        byte? tipocbi;
        /// <summary>
        /// Nullable flags: null is distinct from false.
        /// </summary>
        bool? swcoordintecedolino;
        /// <summary>
        /// Nullable int references: null means not set, which is distinct from 0.
        /// </summary>
        int? sottocontocontabile;
        bool? swcontanti;
        int? pagamentoregistratorecassa;

        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        [LunghezzaMax(40)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }

            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public byte? TipoCBI
        {
            get
            {
                return tipocbi;
            }

            set
            {
                tipocbi = value;
                OnPropertyChanged("TipoCBI");
            }
        }

        public bool? swCoordinteCedolino
        {
            get
            {
                return swcoordintecedolino;
            }

            set
            {
                swcoordintecedolino = value;
                OnPropertyChanged("swCoordinteCedolino");
            }
        }

        public int? SottocontoContabile
        {
            get
            {
                return sottocontocontabile;
            }

            set
            {
                sottocontocontabile = value;
                OnPropertyChanged("SottocontoContabile");
            }
        }

        public bool? swContanti
        {
            get
            {
                return swcontanti;
            }

            set
            {
                swcontanti = value;
                OnPropertyChanged("swContanti");
            }
        }

        public int? PagamentoRegistratoreCassa
        {
            get
            {
                return pagamentoregistratorecassa;
            }

            set
            {
                pagamentoregistratorecassa = value;
                OnPropertyChanged("PagamentoRegistratoreCassa");
            }
        }
        /// <summary>
        /// No object-level message is reported; only the indexer signals problems.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// IsValid is reset and recomputed on each call whatever columnName is, so querying any
        /// column updates the object-wide flag, while only a call for Descrizione can return the
        /// message. Example: with Descrizione empty, this["TipoCBI"] returns null yet leaves
        /// IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string result = null;
                // IsNullOrEmpty rejects null and "" only, so a description made only of spaces
                // passes.
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        result = messaggio;
                }
                return result;
            }
        }
    }
}
