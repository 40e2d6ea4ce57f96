/*
 * Holds one record with an origin marker and id, a print DateTime, two counters, an optional code,
 * PDF and email fields, deletion and selection flags, and two WPF Visibility values. Every setter
 * stores the value and then calls OnPropertyChanged from ZENRELORModel. The IDataErrorInfo indexer
 * re-checks five required fields on each read and rewrites the shared IsValid flag.
 */
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using Libreria;

namespace RegistratoreCassa.Model {
    /// <summary>
    /// Only IDataErrorInfo is listed here; change notification comes through the base class's
    /// OnPropertyChanged, which every setter calls.
    /// </summary>
    public class Datirt : ZENRELORModel, IDataErrorInfo {
        public Datirt() { }

        /// <summary>
        /// Selezione is a non-nullable bool, so a new object starts with it false.
        /// </summary>
        private bool selezione;
        public bool Selezione {
            get { 
                return selezione; 
            }
            set {
                selezione = value;
                OnPropertyChanged();
            }
        }

        private int id;
        /// <summary>
        /// Hides the inherited Id with new. Code that holds the object as ZENRELORModel reads the
        /// base Id, so set and read this value through a Datirt reference.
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

        private string provenienza;
        [LunghezzaMax(1)]
        public string Provenienza {
            get { 
                return provenienza; 
            }
            set {
                provenienza = value;
                OnPropertyChanged();
            }
        }

        private int idprovenienza;
        public int IdProvenienza {
            get { 
                return idprovenienza; 
            }
            set {
                idprovenienza = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// DateTime is a value type, so an unset DataOraStampa holds default(DateTime). The indexer
        /// treats exactly that value as missing.
        /// </summary>
        private DateTime dataorastampa;
        public DateTime DataOraStampa {
            get { 
                return dataorastampa; 
            }
            set {
                dataorastampa = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// The indexer counts 0 as missing; any non-zero value passes, negatives included.
        /// NumeroChiusura below follows the same rule.
        /// </summary>
        private int numeroscontrino;
        [CifreIntere(4)]
        public int NumeroScontrino {
            get { 
                return numeroscontrino; 
            }
            set {
                numeroscontrino = value;
                OnPropertyChanged();
            }
        }

        private int numerochiusura;
        [CifreIntere(4)]
        public int NumeroChiusura {
            get { 
                return numerochiusura; 
            }
            set {
                numerochiusura = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// CodiceScontrino is nullable and not validated, so it may stay null.
        /// </summary>
        private int? codicescontrino;
        [CifreIntere(9)]
        public int? CodiceScontrino {
            get { 
                return codicescontrino; 
            }
            set {
                codicescontrino = value;
                OnPropertyChanged();
            }
        }

        private bool? swstampapdf;
        public bool? swStampaPdf {
            get { 
                return swstampapdf; 
            }
            set {
                swstampapdf = value;
                OnPropertyChanged();
            }
        }

        private string indirizzoemail;
        [LunghezzaMax(100)]
        public string IndirizzoEmail {
            get { 
                return indirizzoemail; 
            }
            set {
                indirizzoemail = value;
                OnPropertyChanged();
            }
        }

        private string documentopdf;
        [LunghezzaMax(999)]
        public string DocumentoPDF {
            get { 
                return documentopdf; 
            }
            set {
                documentopdf = value;
                OnPropertyChanged();
            }
        }

        private bool? swcancellato;
        public bool? swCancellato {
            get { 
                return swcancellato; 
            }
            set {
                swcancellato = value;
                OnPropertyChanged();
            }
        }

        private bool? swemail;
        public bool? swEmail {
            get { 
                return swemail; 
            }
            set {
                swemail = value;
                OnPropertyChanged();
            }
        }

        private string scontrinonumero;
        public string ScontrinoNumero {
            get { 
                return scontrinonumero; 
            }
            set {
                scontrinonumero = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// Visibility defaults to Visible, so this property and swVisibileCancellato start visible
        /// until they are set to Hidden or Collapsed.
        /// </summary>
        private System.Windows.Visibility swvisibilepdf;
        public System.Windows.Visibility swVisibilePDF {
            get { 
                return swvisibilepdf; 
            }
            set {
                swvisibilepdf = value;
                OnPropertyChanged();
            }
        }

        private System.Windows.Visibility swvisibilecancellato;
        public System.Windows.Visibility swVisibileCancellato {
            get { 
                return swvisibilecancellato; 
            }
            set {
                swvisibilecancellato = value;
                OnPropertyChanged();
            }
        }

        #region Gestione errori

        public string Error {
            get { return null; }
        }

        /// <summary>
        /// Checks five fields on every read and returns "Campo obbligatorio" only when the asked
        /// column is one of the failing ones. Example: a new Datirt() with only Provenienza set
        /// fails the other four checks, so IsValid is false even after this["Provenienza"], which
        /// returns null.
        /// </summary>
        public string this[string columnName] {
            get {
                IsValid = true;
                string risultato = "Campo obbligatorio";
                string errore = null;

                if (string.IsNullOrEmpty(Provenienza)) {
                    IsValid = false;
                    if (columnName == "Provenienza") errore = risultato;
                }
                if (IdProvenienza == 0) {
                    IsValid = false;
                    if (columnName == "IdProvenienza") errore = risultato;
                }
                // new DateTime() equals DateTime.MinValue. Any other value, even midnight of a
                // real day, passes.
                if (DataOraStampa == new DateTime()) {
                    IsValid = false;
                    if (columnName == "DataOraStampa") errore = risultato;
                }
                if (NumeroScontrino == 0) {
                    IsValid = false;
                    if (columnName == "NumeroScontrino") errore = risultato;
                }
                if (NumeroChiusura == 0) {
                    IsValid = false;
                    if (columnName == "NumeroChiusura") errore = risultato;
                }

                return errore;
            }
        }
        #endregion
    }
}
