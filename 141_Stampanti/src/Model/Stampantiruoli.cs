/*
 * Holds one printer role: a Tipo tied to a printer through IdStampante, narrowed by optional
 * resource, merchandise group, article, access, document type, structure and sezionale links, plus
 * the RT settings used when the role drives a cash register. Each setter stores the value and
 * raises a change notification under the property's own name. The indexer reports the required
 * fields to IDataErrorInfo consumers and sets IsValid. The three Descrizione* properties at the
 * end are display text that StampantiVVM fills in after a search.
 */
using Libreria;
using Libreria.GestioneTabelle;
using System.ComponentModel;

namespace Stampanti.Model
{
    public class Stampantiruoli : Libreria.ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Nullable fields are optional criteria or settings, where null means not set;
        /// CercaStampantiRuoli hands a filter object's values to the search as they are, nulls
        /// included.
        /// </summary>
        private int id;
        private string tipo;
        private string descrizione;
        private int idstampante;
        private int? idrisorsa;
        private int? idgruppomerceologico;
        private int? idarticolo;
        private string idaccessi;
        private string tipodocumentomagazzino;
        private int? dapuntoaddebito;
        private int? apuntoaddebito;
        private bool? swpiattofreddo;
        private int? idstrutturaricettiva;
        private int? sezionale;
        /// <summary>
        /// The rt* fields matter only when Tipo is "SCONTRINO"; StampantiVVM.AggiornaRuolo checks
        /// them and completes them at that point.
        /// </summary>
        private string rttipo;
        private string rtmodello;
        private string rtindirizzoip;
        private string rtporta;
        private int? rtnumerocopie;
        private bool? rtstampaquantita;
        private bool? rtxml70;
        private bool? rtarrotondamento;
        private string rtmatricola;
        private bool? rtswridotto;
        private bool? rtswpausacopiainterna;
        private string tipodocumentoapp;
        private bool? rtswnativo;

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

        /// <summary>
        /// AggiungiRuolo sets "DOCMAG", "CONTOHOTEL" or "COMANDA" depending on the user module, and
        /// the value "SCONTRINO" switches on the RT checks before saving.
        /// </summary>
        [Libreria.LunghezzaMax(12)]
        public string Tipo
        {
            get
            {
                return tipo;
            }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        [Libreria.LunghezzaMax(50)]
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

        /// <summary>
        /// AggiungiRuolo copies the open printer's Id here, and RuoliCommand, which opens the roles
        /// page, is enabled only for a stored printer.
        /// </summary>
        public int IdStampante
        {
            get
            {
                return idstampante;
            }
            set
            {
                idstampante = value;
                OnPropertyChanged("IdStampante");
            }
        }

        /// <summary>
        /// Resource, merchandise group and article links are optional; when present,
        /// CercaStampantiRuoli resolves each one to a description through First on the loaded
        /// lookup lists.
        /// </summary>
        public int? IdRisorsa
        {
            get
            {
                return idrisorsa;
            }
            set
            {
                idrisorsa = value;
                OnPropertyChanged("IdRisorsa");
            }
        }

        public int? IdGruppoMerceologico
        {
            get
            {
                return idgruppomerceologico;
            }
            set
            {
                idgruppomerceologico = value;
                OnPropertyChanged("IdGruppoMerceologico");
            }
        }

        public int? IdArticolo
        {
            get
            {
                return idarticolo;
            }
            set
            {
                idarticolo = value;
                OnPropertyChanged("IdArticolo");
            }
        }

        /// <summary>
        /// Stored as text rather than a number, and passed unchanged to CercaRuoliStampante as one
        /// of the search criteria.
        /// </summary>
        [Libreria.LunghezzaMax(20)]
        public string IdAccessi
        {
            get
            {
                return idaccessi;
            }
            set
            {
                idaccessi = value;
                OnPropertyChanged("IdAccessi");
            }
        }

        /// <summary>
        /// Passed to CercaRuoliStampante as the last search criterion.
        /// </summary>
        [Libreria.LunghezzaMax(10)]
        public string TipoDocumentoMagazzino
        {
            get
            {
                return tipodocumentomagazzino;
            }
            set
            {
                tipodocumentomagazzino = value;
                OnPropertyChanged("TipoDocumentoMagazzino");
            }
        }

        public int? DaPuntoAddebito
        {
            get
            {
                return dapuntoaddebito;
            }
            set
            {
                dapuntoaddebito = value;
                OnPropertyChanged("DaPuntoAddebito");
            }
        }

        public int? APuntoAddebito
        {
            get
            {
                return apuntoaddebito;
            }
            set
            {
                apuntoaddebito = value;
                OnPropertyChanged("APuntoAddebito");
            }
        }

        public bool? swPiattoFreddo
        {
            get
            {
                return swpiattofreddo;
            }
            set
            {
                swpiattofreddo = value;
                OnPropertyChanged("swPiattoFreddo");
            }
        }

        /// <summary>
        /// Together with Sezionale, these are the first two criteria handed to CercaRuoliStampante.
        /// </summary>
        public int? IdStrutturaRicettiva
        {
            get
            {
                return idstrutturaricettiva;
            }
            set
            {
                idstrutturaricettiva = value;
                OnPropertyChanged("IdStrutturaRicettiva");
            }
        }

        [Libreria.CifreIntere(2)]
        public int? Sezionale
        {
            get
            {
                return sezionale;
            }
            set
            {
                sezionale = value;
                OnPropertyChanged("Sezionale");
            }
        }

        /// <summary>
        /// Selects the branch in AggiornaRuolo: "CUSRT" and "HYDRT" need a port, "CUSRT" and
        /// "CWSRT" need a serial number, "HYDRT" needs RTModello, and "CWSRT", "EPSRT", "HWSRT" and
        /// "OLIRT" have their port cleared.
        /// </summary>
        [Libreria.LunghezzaMax(10)]
        public string RTTipo
        {
            get
            {
                return rttipo;
            }
            set
            {
                rttipo = value;
                OnPropertyChanged("RTTipo");
            }
        }

        /// <summary>
        /// For "HYDRT" it is typed in by hand; for the other five known types a non-error register
        /// reply overwrites it, and AggiornaRuolo then cuts it to 10 characters, the same limit
        /// declared here.
        /// </summary>
        [Libreria.LunghezzaMax(10)]
        public string RTModello
        {
            get
            {
                return rtmodello;
            }
            set
            {
                rtmodello = value;
                OnPropertyChanged("RTModello");

            }
        }

        /// <summary>
        /// Required whenever Tipo is "SCONTRINO"; an empty value stops AggiornaRuolo before any
        /// other check runs.
        /// </summary>
        [Libreria.LunghezzaMax(15)]
        public string RTIndirizzoIP
        {
            get
            {
                return rtindirizzoip;
            }
            set
            {
                rtindirizzoip = value;
                OnPropertyChanged("RTIndirizzoIP");
            }
        }

        /// <summary>
        /// Kept as text; for types that use no port AggiornaRuolo sets it to an empty string, so it
        /// is not saved as null for them.
        /// </summary>
        [Libreria.LunghezzaMax(5)]
        public string RTPorta
        {
            get
            {
                return rtporta;
            }
            set
            {
                rtporta = value;
                OnPropertyChanged("RTPorta");
            }
        }

        /// <summary>
        /// The copy count and these switches get no default in this class, so null is possible;
        /// they travel with the whole role to RegistratoreCassaFunzioni.
        /// </summary>
        public int? RTNumeroCopie
        {
            get
            {
                return rtnumerocopie;
            }
            set
            {
                rtnumerocopie = value;
                OnPropertyChanged("RTNumeroCopie");
            }
        }

        public bool? RTStampaQuantita
        {
            get
            {
                return rtstampaquantita;
            }
            set
            {
                rtstampaquantita = value;
                OnPropertyChanged("RTStampaQuantita");
            }
        }

        public bool? RTXml70
        {
            get
            {
                return rtxml70;
            }
            set
            {
                rtxml70 = value;
                OnPropertyChanged("RTXml70");
            }
        }

        public bool? RTArrotondamento
        {
            get
            {
                return rtarrotondamento;
            }
            set
            {
                rtarrotondamento = value;
                OnPropertyChanged("RTArrotondamento");
            }
        }

        /// <summary>
        /// Filled from the register's reply for "EPSRT", "HYDRT", "HWSRT" and "OLIRT", whereas
        /// "CUSRT" and "CWSRT" require it to be typed in before the save goes ahead.
        /// </summary>
        [Libreria.LunghezzaMax(11)]
        public string RTMatricola
        {
            get
            {
                return rtmatricola;
            }
            set
            {
                rtmatricola = value;
                OnPropertyChanged("RTMatricola");
            }
        }

        public bool? RTswRidotto
        {
            get
            {
                return rtswridotto;
            }
            set
            {
                rtswridotto = value;
                OnPropertyChanged("RTswRidotto");
            }
        }

        public bool? RTswPausaCopiaInterna
        {
            get
            {
                return rtswpausacopiainterna;
            }
            set
            {
                rtswpausacopiainterna = value;
                OnPropertyChanged("RTswPausaCopiaInterna");
            }
        }

        [Libreria.LunghezzaMax(10)]
        public string TipoDocumentoAPP
        {
            get
            {
                return tipodocumentoapp;
            }
            set
            {
                tipodocumentoapp = value;
                OnPropertyChanged("TipoDocumentoAPP");
            }
        }

        public bool? RTswNativo
        {
            get
            {
                return rtswnativo;
            }
            set
            {
                rtswnativo = value;
                OnPropertyChanged("RTswNativo");
            }
        }

        /// <summary>
        /// Returns null, so no record-level message exists and only the indexer's per-field
        /// messages reach the bindings.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Tipo, Descrizione and IdStampante are all required. IdStampante 0 means the role is not
        /// linked to a saved printer. IsValid is reset on every call, so the last lookup decides
        /// bridator value.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string err = "Campo obbligatorio";
                string res = null;
                // The three checks are independent: every empty required field clears IsValid, but
                // only the one whose name matches columnName produces the message.
                if (string.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo") res = err;
                }

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") res = err;
                }

                if (IdStampante == 0)
                {
                    IsValid = false;
                    if (columnName == "IdStampante") res = err;
                }
                return res;
            }
        }

        /// <summary>
        /// Not validated; CercaStampantiRuoli sets it from ListaRisorse after copying a search
        /// result into this type.
        /// </summary>
        string descrizionerisorsa;
        public string DescrizioneRisorsa
        {
            get
            {
                return descrizionerisorsa;
            }
            set
            {
                descrizionerisorsa = value;
                OnPropertyChanged("DescrizioneRisorsa");
            }
        }

        /// <summary>
        /// Works like DescrizioneRisorsa and is looked up in ListaGruppiMerce by
        /// IdGruppoMerceologico.
        /// </summary>
        string descrizionegruppomerce;
        public string DescrizioneGruppoMerce
        {
            get
            {
                return descrizionegruppomerce;
            }
            set
            {
                descrizionegruppomerce = value;
                OnPropertyChanged("DescrizioneGruppoMerce");
            }
        }

        /// <summary>
        /// Looked up in ListaArticoli by IdArticolo, and left null when the role has no article.
        /// </summary>
        string descrizionearticolo;
        public string DescrizioneArticolo
        {
            get
            {
                return descrizionearticolo;
            }
            set
            {
                descrizionearticolo = value;
                OnPropertyChanged("DescrizioneArticolo");
            }
        }
    }
}
