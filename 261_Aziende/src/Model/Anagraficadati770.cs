/*
 * Holds the decimal rates and amounts, code strings and owning record id for the record named by
 * IdAnagrafica as bindable properties. Each setter stores its value and then raises
 * OnPropertyChanged with its property's own name. The IDataErrorInfo indexer checks only
 * IdAnagrafica. It also updates the inherited IsValid flag every time it is read.
 */
using Libreria;
using System.ComponentModel;
namespace Aziende.Model
    {
    public class Anagraficadati770:ZENRELORModel, IDataErrorInfo
        {
        /// <summary>
        /// Key of the owning record. The indexer treats zero as missing, so a freshly created
        /// instance is invalid until this is set.
        /// </summary>
        int idanagrafica;
        /// <summary>
        /// Nullable so that a blank field stays null instead of becoming 0. Every decimal field in
        /// this class is decimal? for the same reason.
        /// </summary>
        decimal? ritenutaacconto;
        decimal? baseimponibile;
        string codicetributo;
        string idcodiciiva;
        decimal? contributocassaprevidenza;
        decimal? enasarco;
        string causalepagamento;
        string codiciivaspeseanticipate;
        decimal? baseimponibileenasarco;
        string tipocassaprevidenza;
        decimal? massimaleenasarco;
        decimal? contributocassaprevidenza02;
        string tipocassaprevidenza02;

        public int IdAnagrafica
            {
            get { return idanagrafica; }
            set {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica"); }
            }

        /// <summary>
        /// The setter stores whatever value it receives. It does not check the value against the
        /// numbers given in these attributes.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? RitenutaAcconto
            {
            get { return ritenutaacconto; }
            set {
                ritenutaacconto = value;
                OnPropertyChanged("RitenutaAcconto");
                }
            }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? BaseImponibile
            {
            get { return baseimponibile; }
            set { baseimponibile = value;OnPropertyChanged("BaseImponibile"); }
            }

        [LunghezzaMax(4)]
        public string CodiceTributo
            {
            get { return codicetributo; }
            set { codicetributo = value;OnPropertyChanged("CodiceTributo"); }
            }

        [LunghezzaMax(10)]
        public string IdCodiciIva
            {
            get { return idcodiciiva; }
            set { idcodiciiva = value;OnPropertyChanged("IdCodiciIva"); }
            }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? ContributoCassaPrevidenza
            {
            get { return contributocassaprevidenza; }
            set { contributocassaprevidenza = value;OnPropertyChanged("ContributoCassaPrevidenza"); }
            }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? Enasarco
            {
            get { return enasarco; }
            set { enasarco = value;OnPropertyChanged("Enasarco"); }
            }

        [LunghezzaMax(2)]
        public string CausalePagamento
            {
            get { return causalepagamento; }
            set { causalepagamento = value;OnPropertyChanged("CausalePagamento"); }
            }

        [LunghezzaMax(10)]
        public string CodiciIvaSpeseAnticipate
            {
            get { return codiciivaspeseanticipate; }
            set { codiciivaspeseanticipate = value;OnPropertyChanged("CodiciIvaSpeseAnticipate"); }
            }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? BaseImponibileEnasarco
            {
            get { return baseimponibileenasarco; }
            set { baseimponibileenasarco = value;OnPropertyChanged("BaseImponibileEnasarco"); }
            }

        [LunghezzaMax(4)]
        public string TipoCassaPrevidenza
            {
            get { return tipocassaprevidenza; }
            set { tipocassaprevidenza = value;OnPropertyChanged("TipoCassaPrevidenza"); }
            }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? MassimaleEnasarco
            {
            get { return massimaleenasarco; }
            set { massimaleenasarco = value;OnPropertyChanged("MassimaleEnasarco"); }
            }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? ContributoCassaPrevidenza02
            {
            get { return contributocassaprevidenza02; }
            set { contributocassaprevidenza02 = value;OnPropertyChanged("ContributoCassaPrevidenza02"); }
            }

        [LunghezzaMax(4)]
        public string TipoCassaPrevidenza02
            {
            get { return tipocassaprevidenza02; }
            set { tipocassaprevidenza02 = value;OnPropertyChanged("TipoCassaPrevidenza02"); }
            }
        #region Errori
        /// <summary>
        /// Returning null reports no object-level error, so only the indexer's per-field messages
        /// appear.
        /// </summary>
        public string Error { get { return null; } }
        public string this[string columnName]
            {
            get
                {
                // IsValid is reset to true on each lookup and cleared below when IdAnagrafica is
                // 0. It therefore describes the whole object, whichever columnName is asked for.
                IsValid = true;
                string stringa = "Campo obbligatorio";
                string result = null;

                if (IdAnagrafica == 0)
                    {
                    IsValid = false;
                    // Only the queried column gets the message. With IdAnagrafica 0, a lookup for
                    // "BaseImponibile" returns null but still leaves IsValid false, while a lookup
                    // for "IdAnagrafica" returns "Campo obbligatorio".
                    if (columnName == "IdAnagrafica")
                        result = stringa;
                    }

                return result;
                }
            }
        #endregion
        }
    }
