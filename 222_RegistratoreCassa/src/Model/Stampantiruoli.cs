/*
 * Bindable settings record with a Tipo, a Descrizione, a required IdStampante, a set of optional
 * nullable ids, and a block of RT-prefixed device settings: type, model, IP text, port text, a
 * count and several flags. Each setter stores the value and then calls OnPropertyChanged from
 * ZENRELORModel. Lengths and digits are declared through LunghezzaMax and CifreIntere attributes,
 * and the setters do not check them. The IDataErrorInfo indexer requires Tipo, Descrizione and
 * IdStampante, and it rewrites the shared IsValid flag on every read.
 */
using System.ComponentModel;
using System.Runtime.CompilerServices;
using Libreria;

namespace RegistratoreCassa.Model {
    public class Stampantiruoli : ZENRELORModel, INotifyPropertyChanged, IDataErrorInfo {

        public Stampantiruoli() { }

        private int id;
        /// <summary>
        /// Hides the base class Id with "new", so code holding the object as ZENRELORModel reads
        /// the base property, not this one.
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

        private string tipo;
        /// <summary>
        /// Tipo is declared with up to 12 characters. The indexer reports a null or empty value as
        /// missing.
        /// </summary>
        [LunghezzaMax(12)]
        public string Tipo {
            get { 
                return tipo; 
            }
            set {
                tipo = value;
                OnPropertyChanged();
            }
        }

        private string descrizione;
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
        /// IdStampante is a non-nullable int, so "not chosen" can only be 0, which the indexer
        /// reports as missing.
        /// </summary>
        private int idstampante;
        public int IdStampante {
            get { 
                return idstampante; 
            }
            set {
                idstampante = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// The nullable ids that follow use null for "not set". The indexer checks none of them.
        /// </summary>
        private int? idrisorsa;
        public int? IdRisorsa {
            get { 
                return idrisorsa; 
            }
            set {
                idrisorsa = value;
                OnPropertyChanged();
            }
        }
         
        private int? idgruppomerceologico;
        public int? IdGruppoMerceologico {
            get { 
                return idgruppomerceologico; 
            }
            set {
                idgruppomerceologico = value;
                OnPropertyChanged();
            }
        }

        private int? idarticolo;
        public int? IdArticolo {
            get { 
                return idarticolo; 
            }
            set {
                idarticolo = value;
                OnPropertyChanged();
            }
        }

        private string idaccessi;
        [LunghezzaMax(20)]
        public string IdAccessi {
            get { 
                return idaccessi; 
            }
            set {
                idaccessi = value;
                OnPropertyChanged();
            }
        }

        private string tipodocumentomagazzino;
        [LunghezzaMax(10)]
        public string TipoDocumentoMagazzino {
            get { 
                return tipodocumentomagazzino; 
            }
            set {
                tipodocumentomagazzino = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// DaPuntoAddebito and APuntoAddebito are stored independently, and nothing here compares
        /// them.
        /// </summary>
        private int? dapuntoaddebito;
        public int? DaPuntoAddebito {
            get { 
                return dapuntoaddebito; 
            }
            set {
                dapuntoaddebito = value;
                OnPropertyChanged();
            }
        }

        private int? apuntoaddebito;
        public int? APuntoAddebito {
            get {
                return apuntoaddebito;
            }
            set {
                apuntoaddebito = value;
                OnPropertyChanged();
            }
        }

        private bool? swpiattofreddo;
        public bool? swPiattoFreddo {
            get { 
                return swpiattofreddo; 
            }
            set {
                swpiattofreddo = value;
                OnPropertyChanged();
            }
        }

        private int? idstrutturaricettiva;
        public int? IdStrutturaRicettiva {
            get { 
                return idstrutturaricettiva; 
            }
            set {
                idstrutturaricettiva = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// CifreIntere(2) is declared, but the setter accepts any int or null.
        /// </summary>
        private int? sezionale;
        [CifreIntere(2)]
        public int? Sezionale {
            get { 
                return sezionale; 
            }
            set {
                sezionale = value;
                OnPropertyChanged();
            }
        }

        private string rttipo;
        [LunghezzaMax(10)]
        public string RTTipo {
            get { 
                return rttipo; 
            }
            set {
                rttipo = value;
                OnPropertyChanged();
            }
        }

        private string rtmodello;
        [LunghezzaMax(10)]
        public string RTModello {
            get { 
                return rtmodello; 
            }
            set {
                rtmodello = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// RTIndirizzoIP is stored as text and not parsed. Its 15-character limit equals a dotted
        /// IPv4 address made of four three-digit groups and three dots.
        /// </summary>
        private string rtindirizzoip;
        [LunghezzaMax(15)]
        public string RTIndirizzoIP {
            get { 
                return rtindirizzoip; 
            }
            set {
                rtindirizzoip = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// RTPorta is also text. Its 5-character limit fits the largest TCP port, 65535. The setter
        /// does no conversion, so non-numeric text is kept as it is.
        /// </summary>
        private string rtporta;
        [LunghezzaMax(5)]
        public string RTPorta {
            get { 
                return rtporta; 
            }
            set {
                rtporta = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// RTNumeroCopie is nullable; null is stored as it is and is not replaced by a default
        /// here.
        /// </summary>
        private int? rtnumerocopie;
        public int? RTNumeroCopie {
            get { 
                return rtnumerocopie; 
            }
            set {
                rtnumerocopie = value;
                OnPropertyChanged();
            }
        }

        private bool? rtstampaquantita;
        public bool? RTStampaQuantita {
            get { 
                return rtstampaquantita; 
            }
            set {
                rtstampaquantita = value;
                OnPropertyChanged();
            }
        }

        private bool? rtxml70;
        public bool? RTXml70 {
            get { 
                return rtxml70; 
            }
            set {
                rtxml70 = value;
                OnPropertyChanged();
            }
        }

        private bool? rtarrotondamento;
        public bool? RTArrotondamento {
            get { 
                return rtarrotondamento; 
            }
            set {
                rtarrotondamento = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// RTMatricola has no length attribute, unlike the other RT text properties.
        /// </summary>
        private string rtmatricola;
        public string RTMatricola {
            get { 
                return rtmatricola; 
            }
            set {
                rtmatricola = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// The RTsw flags are bool?, so each has three states: true, false, and null when never
        /// set.
        /// </summary>
        private bool? rtswridotto;
        public bool? RTswRidotto {
            get { 
                return rtswridotto; 
            }
            set {
                rtswridotto = value;
                OnPropertyChanged();
            }
        }

        private bool? rtswpausacopiainterna;
        public bool? RTswPausaCopiaInterna {
            get { 
                return rtswpausacopiainterna; 
            }
            set {
                rtswpausacopiainterna = value;
                OnPropertyChanged();
            }
        }

        private bool? rtswnativo;
        public bool? RTswNativo {
            get { 
                return rtswnativo; 
            }
            set {
                rtswnativo = value;
                OnPropertyChanged();
            }
        }
        
        #region Gestione errori

        public string Error {
            get { return null; }
        }

        /// <summary>
        /// Evaluates all three required fields on every read, and computes the returned message and
        /// IsValid separately. Example: with Tipo set, Descrizione empty and IdStampante 3,
        /// this["Tipo"] returns null while IsValid ends false.
        /// </summary>
        public string this[string columnName] {
            get {
                // IsValid is reset before checking, so it describes the latest full check, not
                // only the column asked.
                IsValid = true;
                string risultato = "Campo obbligatorio";
                string errore = null;

                if (string.IsNullOrEmpty(Tipo)) {
                    IsValid = false;
                    if (columnName == "Tipo") errore = risultato;
                }
                if (string.IsNullOrEmpty(Descrizione)) {
                    IsValid = false;
                    if (columnName == "Descrizione") errore = risultato;
                }
                // 0 is the unset value of this int; a negative id passes this check.
                if (IdStampante == 0) {
                    IsValid = false;
                    if (columnName == "IdStampante") errore = risultato;
                }

                return errore;
            }
        }
        #endregion
    }
}
