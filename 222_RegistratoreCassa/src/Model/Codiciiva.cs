/*
 * Describes one VAT code record as a bindable model. Each backing field is paired with a property
 * whose setter stores the value and then calls OnPropertyChanged from ZENRELORModel, so data-bound
 * views refresh. Size limits are declared through LunghezzaMax, CifreIntere and CifreDecimali
 * attributes, but no setter checks them. Validation is pulled rather than pushed: each time the
 * IDataErrorInfo indexer is read for a column, it re-evaluates the required fields and rewrites
 * the shared IsValid flag. The plain auto-properties near the end carry extra data without any
 * notification.
 */
using System.ComponentModel;
using System.Runtime.CompilerServices;
using Libreria;

namespace RegistratoreCassa.Model {
    /// <summary>
    /// Declares no Id of its own, unlike Datirt, Stampantiruoli and Tipiincassi, which each declare
    /// theirs with new.
    /// </summary>
    public class Codiciiva : ZENRELORModel, INotifyPropertyChanged, IDataErrorInfo {

        public Codiciiva() { }

        private string codice;
        /// <summary>
        /// The setter accepts a string of any length and does not enforce the LunghezzaMax(10)
        /// limit. A null or empty Codice makes the indexer report "Campo obbligatorio" for this
        /// column.
        /// </summary>
        [LunghezzaMax(10)]
        public string Codice {
            get { 
                return codice; 
            }
            set {
                codice = value;
                OnPropertyChanged();
            }
        }

        private string descrizione;
        /// <summary>
        /// Descrizione is the second required field: null or empty fails validation just as Codice
        /// does.
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione {
            get { 
                return descrizione; 
            }
            set {
                descrizione = value;
                OnPropertyChanged();
            }
        }
        
        /// <summary>
        /// Aliquota is nullable, so a code without a rate keeps null rather than 0. The indexer
        /// does not treat a null rate as an error.
        /// </summary>
        private decimal? aliquota;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? Aliquota {
            get { 
                return aliquota; 
            }
            set {
                aliquota = value;
                OnPropertyChanged();
            }
        }

        private string articoloesenzione;
        [LunghezzaMax(25)]
        public string ArticoloEsenzione {
            get { 
                return articoloesenzione; 
            }
            set {
                articoloesenzione = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// IvaIndetraibile declares 3 integer digits, against 2 for Aliquota. As with the other
        /// properties, the setter stores any decimal.
        /// </summary>
        private decimal? ivaindetraibile;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? IvaIndetraibile {
            get { 
                return ivaindetraibile; 
            }
            set {
                ivaindetraibile = value;
                OnPropertyChanged();
            }
        }

        private decimal? costoindetraibile;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? CostoIndetraibile {
            get { 
                return costoindetraibile; 
            }
            set {
                costoindetraibile = value;
                OnPropertyChanged();
            }
        }

        private int? numerocontropartita;
        [CifreIntere(2)]
        public int? NumeroContropartita {
            get { 
                return numerocontropartita; 
            }
            set {
                numerocontropartita = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// Ventilazione, CalcoloProRata and AutofatturaReverseCharge are non-nullable bools. A new
        /// object therefore starts with false here, while the bool? flags further down start as
        /// null.
        /// </summary>
        private bool ventilazione;
        public bool Ventilazione {
            get { 
                return ventilazione; 
            }
            set {
                ventilazione = value;
                OnPropertyChanged();
            }
        }

        private bool calcoloprorata;
        public bool CalcoloProRata {
            get { 
                return calcoloprorata; 
            }
            set {
                calcoloprorata = value;
                OnPropertyChanged();
            }
        }

        private bool autofatturareversecharge;
        public bool AutofatturaReverseCharge {
            get { 
                return autofatturareversecharge; 
            }
            set {
                autofatturareversecharge = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// In this group of byte? properties, null means not set. CifreIntere(1) on TipoOperazione
        /// is the only range declared for them, and the setter does not check it.
        /// </summary>
        private byte? tipooperazione;
        [CifreIntere(1)]
        public byte? TipoOperazione {
            get { 
                return tipooperazione; 
            }
            set {
                tipooperazione = value;
                OnPropertyChanged();
            }
        }

        private string tipointrastat;
        public string TipoIntrastat {
            get { 
                return tipointrastat; 
            }
            set {
                tipointrastat = value;
                OnPropertyChanged();
            }
        }

        private byte? plafondacquisti;
        public byte? PlafondAcquisti {
            get { 
                return plafondacquisti; 
            }
            set {
                plafondacquisti = value;
                OnPropertyChanged();
            }
        }

        private byte? plafondvendite;
        public byte? PlafondVendite {
            get { 
                return plafondvendite; 
            }
            set {
                plafondvendite = value;
                OnPropertyChanged();
            }
        }

        private byte? comunicazionedatiivavendite;
        public byte? ComunicazioneDatiIvaVendite {
            get { 
                return comunicazionedatiivavendite; 
            }
            set {
                comunicazionedatiivavendite = value;
                OnPropertyChanged();
            }
        }

        private byte? comunicazionedatiivaacquisti;
        public byte? ComunicazioneDatiIvaAcquisti {
            get { 
                return comunicazionedatiivaacquisti; 
            }
            set {
                comunicazionedatiivaacquisti = value;
                OnPropertyChanged();
            }
        }

        private byte? rimborsocreditotrimestrale;
        public byte? RimborsoCreditoTrimestrale {
            get { 
                return rimborsocreditotrimestrale; 
            }
            set {
                rimborsocreditotrimestrale = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// LunghezzaMax(1) marks a one-character value held as a string. BeniUsati below has the
        /// same shape.
        /// </summary>
        private string agenziaviaggi;
        [LunghezzaMax(1)]
        public string AgenziaViaggi {
            get { 
                return agenziaviaggi; 
            }
            set {
                agenziaviaggi = value;
                OnPropertyChanged();
            }
        }

        private string beniusati;
        [LunghezzaMax(1)]
        public string BeniUsati {
            get { 
                return beniusati; 
            }
            set {
                beniusati = value;
                OnPropertyChanged();
            }
        }

        private byte? percentualebeniusati;
        [CifreIntere(2)]
        public byte? PercentualeBeniUsati {
            get { 
                return percentualebeniusati; 
            }
            set {
                percentualebeniusati = value;
                OnPropertyChanged();
            }
        }

        private decimal? agricolturacompensazione;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? AgricolturaCompensazione {
            get { 
                return agricolturacompensazione; 
            }
            set {
                agricolturacompensazione = value;
                OnPropertyChanged();
            }
        }

        private bool? agricolturaivateorica;
        public bool? AgricolturaIvaTeorica {
            get { 
                return agricolturaivateorica; 
            }
            set {
                agricolturaivateorica = value;
                OnPropertyChanged();
            }
        }

        private string descrizionestampa;
        [LunghezzaMax(50)]
        public string DescrizioneStampa {
            get { 
                return descrizionestampa; 
            }
            set {
                descrizionestampa = value;
                OnPropertyChanged();
            }
        }

        private short? ordinegestionecorrispettivi;
        [CifreIntere(2)]
        public short? OrdineGestioneCorrispettivi {
            get { 
                return ordinegestionecorrispettivi; 
            }
            set {
                ordinegestionecorrispettivi = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// Binding paths and the columnName passed to the indexer must use this exact name,
        /// including the lowercase sw prefix.
        /// </summary>
        private bool? swcorrispettiviventilazione;
        public bool? swCorrispettiviVentilazione {
            get { 
                return swcorrispettiviventilazione; 
            }
            set {
                swcorrispettiviventilazione = value;
                OnPropertyChanged();
            }
        }  
        
        private bool? precaricato;
        public bool? Precaricato {
            get { 
                return precaricato; 
            }
            set {
                precaricato = value;
                OnPropertyChanged();
            }
        }

        private bool? swcalcoloritenuta;
        public bool? swCalcoloRitenuta {
            get { 
                return swcalcoloritenuta; 
            }
            set {
                swcalcoloritenuta = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// CifreIntere(1) is declared on an int?, but the setter stores any value, null included.
        /// </summary>
        private int? repartoregistratorecassa;
        [CifreIntere(1)]
        public int? RepartoRegistratoreCassa {
            get { 
                return repartoregistratorecassa; 
            }
            set {
                repartoregistratorecassa = value;
                OnPropertyChanged();
            }
        }

        private string natura;
        [LunghezzaMax(2)]
        public string Natura
        {
            get { 
                return natura; 
            }
            set {
                natura = value;
                OnPropertyChanged();
            }
        }

        private bool? swcontributocassa;
        public bool? swContributoCassa
        {
            get { 
                return swcontributocassa; 
            }
            set {
                swcontributocassa = value;
                OnPropertyChanged();
            }
        }

        private string riferimentonormativo;
        [LunghezzaMax(100)]
        public string RiferimentoNormativo {
            get { 
                return riferimentonormativo; 
            }
            set {
                riferimentonormativo = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// These auto-properties store values without calling OnPropertyChanged. A view bound to
        /// them is not refreshed when code changes them, and the indexer never checks them.
        /// </summary>
        public string DescrizioneRT { get; set; }
        public string BeniServizi { get; set; }
        public int IdVAT { get; set; }
        public int IdStruttura01 { get; set; }
        public int IdStruttura02 { get; set; }
        public int IdStruttura03 { get; set; }
        public int RepartoStruttura01 { get; set; }
        public int RepartoStruttura02 { get; set; }
        public int RepartoStruttura03 { get; set; }

        #region Gestione errori

        /// <summary>
        /// Error always returns null, so no object-level error text is ever reported. Per-field
        /// messages come only from the indexer.
        /// </summary>
        public string Error {
            get { return null; }
        }

        /// <summary>
        /// Every call runs all the required-field checks, whatever column is asked, but returns the
        /// message only for the asked column. Example: with Codice empty and Descrizione set,
        /// this["Descrizione"] returns null yet still leaves IsValid false.
        /// </summary>
        public string this[string columnName] {
            get {
                // IsValid is reset before the checks, so after any call it reflects the whole
                // object, not just the queried column. The most recent call decides its value.
                IsValid = true;
                string risultato = "Campo obbligatorio";
                string errore = null;

                // string.IsNullOrEmpty treats null and "" alike, so a value made only of spaces
                // passes.
                if (string.IsNullOrEmpty(Codice)) {
                    IsValid = false;
                    if (columnName == "Codice") errore = risultato;
                }
                if (string.IsNullOrEmpty(Descrizione)) {
                    IsValid = false;
                    if (columnName == "Descrizione") errore = risultato;
                }

                // Returning null tells the binding engine that the asked column has no error.
                return errore;
            }
        }
        #endregion
    }
}
