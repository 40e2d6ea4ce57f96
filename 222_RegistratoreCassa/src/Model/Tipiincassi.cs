/*
 * Bindable record with an Id declared with new, a required Descrizione of up to 40 characters, and
 * optional nullable settings. Each setter stores the value and then raises OnPropertyChanged. The
 * IDataErrorInfo indexer checks only Descrizione and rewrites the shared IsValid flag on every
 * read.
 */
using System.ComponentModel;
using System.Runtime.CompilerServices;
using Libreria;

namespace RegistratoreCassa.Model {
    public class Tipiincassi : ZENRELORModel, INotifyPropertyChanged, IDataErrorInfo {

        public Tipiincassi() { }

        private int id;
        /// <summary>
        /// Hides the inherited Id, so reads through a ZENRELORModel reference reach the base
        /// property instead of this one.
        /// </summary>
        public new int Id {
            get { 
                return id; 
            }
            set {
                id = value;
                OnPropertyChanged();
            }
        }

        private string descrizione;
        [LunghezzaMax(40)]
        public string Descrizione {
            get { 
                return descrizione; 
            }
            set {
                descrizione = value;
                OnPropertyChanged();
            }
        }

        private byte? tipocbi;
        public byte? TipoCBI {
            get { 
                return tipocbi; 
            }
            set {
                tipocbi = value;
                OnPropertyChanged();
            }
        }

        private bool? swcoordintecedolino;
        public bool? swCoordinteCedolino {
            get { 
                return swcoordintecedolino; 
            }
            set {
                swcoordintecedolino = value;
                OnPropertyChanged();
            }
        }

        private int? sottocontocontabile;
        public int? SottocontoContabile {
            get { 
                return sottocontocontabile; 
            }
            set {
                sottocontocontabile = value;
                OnPropertyChanged();
            }
        }

        private bool? swcontanti;
        public bool? swContanti {
            get { 
                return swcontanti; 
            }
            set {
                swcontanti = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// CifreIntere(1) is declared, but the setter accepts any int, including null.
        /// </summary>
        private int? pagamentoregistratorecassa;
        [CifreIntere(1)]
        public int? PagamentoRegistratoreCassa {
            get { 
                return pagamentoregistratorecassa; 
            }
            set {
                pagamentoregistratorecassa = value;
                OnPropertyChanged();
            }
        }

        #region Gestione errori

        public string Error {
            get { return null; }
        }

        /// <summary>
        /// Descrizione is the only required field, so IsValid depends on it alone. When Descrizione
        /// is null or empty, IsValid becomes false and this["Descrizione"] returns "Campo
        /// obbligatorio"; every other column returns null.
        /// </summary>
        public string this[string columnName] {
            get {
                IsValid = true;
                string risultato = "Campo obbligatorio";
                string errore = null;

                if (string.IsNullOrEmpty(Descrizione)) {
                    IsValid = false;
                    if (columnName == "Descrizione") errore = risultato;
                }

                return errore;
            }
        }
        #endregion
    }
}
