/*
 * Holds one article record as bindable properties: each setter stores the value in its backing
 * field and then calls OnPropertyChanged with the property's name, so a bound view refreshes after
 * every assignment. The properties are keys to other records (the Id fields), short codes and
 * texts tagged with LunghezzaMax, decimals tagged with CifreIntere and CifreDecimali, and flag or
 * value groups prefixed sw, Utf, Intra, tc and htl. Validation for IDataErrorInfo happens in the
 * indexer, which checks only four required text fields and updates the inherited IsValid flag on
 * every lookup. Two hotel dining flags, Lunch and Cestino, clear each other so that both are never
 * true together.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using Libreria;
using Libreria.GestioneTabelle;

namespace Servizi.Model
{
    /// <summary>
    /// Gets change notification and IsValid from ZENRELORModel and answers IDataErrorInfo itself;
    /// Servizi derives from this class and inherits both.
    /// </summary>
    public class Articoli : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        /// <summary>
        /// Non-nullable int, so a new instance starts at 0 until the key is assigned.
        /// </summary>
        public int Id
        {
            get { return id; }
            set
            {
                // No equality check comes before the notification, so assigning the value a
                // property already holds still raises PropertyChanged; the same holds for every
                // setter in this class.
                id = value;
                OnPropertyChanged("Id");
            }
        }
        private short idaziende;
        /// <summary>
        /// A short holds -32768 to 32767, so a company key beyond that range cannot be stored here
        /// without a cast.
        /// </summary>
        public short IdAziende
        {
            get { return idaziende; }
            set
            {
                idaziende = value;
                OnPropertyChanged("IdAziende");
            }
        }
        private string codice;
        /// <summary>
        /// Limited to 18 by LunghezzaMax, and one of the four fields the indexer requires; an empty
        /// string fails that check exactly as null does.
        /// </summary>
        [LunghezzaMax(18)]
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        private Nullable<short> idproduttore;
        /// <summary>
        /// Nullable, so null means no value has been set, which stays distinct from 0; the other
        /// Nullable Id properties below work the same way.
        /// </summary>
        public Nullable<short> IdProduttore
        {
            get { return idproduttore; }
            set
            {
                idproduttore = value;
                OnPropertyChanged("IdProduttore");
            }
        }
        /// <summary>
        /// The only backing field with an underscore prefix; Descrizione is required by the indexer
        /// and limited to 50 by LunghezzaMax.
        /// </summary>
        private string _descrizione;
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return _descrizione; }
            set
            {
                    _descrizione = value;
                    OnPropertyChanged("Descrizione");

            }
        }
        private Nullable<int> idgruppomerce;
        public Nullable<int> IdGruppoMerce
        {
            get { return idgruppomerce; }
            set
            {
                idgruppomerce = value;
                OnPropertyChanged("IdGruppoMerce");
            }
        }
        private Nullable<int> idarticololicenza;
        public Nullable<int> IdArticoloLicenza
        {
            get { return idarticololicenza; }
            set
            {
                idarticololicenza = value;
                OnPropertyChanged("IdArticoloLicenza");
            }
        }
        private Nullable<int> idarticolocanone;
        public Nullable<int> IdArticoloCanone
        {
            get { return idarticolocanone; }
            set
            {
                idarticolocanone = value;
                OnPropertyChanged("IdArticoloCanone");
            }
        }

        private int idunitamisura;
        /// <summary>
        /// Unlike most keys here this one is a plain int, so it can never be cleared to null and
        /// reads 0 on a new instance.
        /// </summary>
        public int IdUnitaMisura
        {
            get { return idunitamisura; }
            set
            {
                idunitamisura = value;
                OnPropertyChanged("IdUnitaMisura");
            }
        }
        private string codiceiva;
        /// <summary>
        /// Required by the indexer; Servizi fills it with "10" in its constructor, so a new service
        /// passes this check.
        /// </summary>
        [LunghezzaMax(10)]
        public string CodiceIva
        {
            get { return codiceiva; }
            set
            {
                codiceiva = value;
                OnPropertyChanged("CodiceIva");
            }
        }
        private Nullable<int> idcodicearticolovuoto;
        public Nullable<int> IdCodiceArticoloVuoto
        {
            get { return idcodicearticolovuoto; }
            set
            {
                idcodicearticolovuoto = value;
                OnPropertyChanged("IdCodiceArticoloVuoto");
            }
        }
        private string descrizioneregistratorecassa;
        /// <summary>
        /// Its limit of 25 is half that of Descrizione, so copying a description across can break
        /// the limit: a 40-character text fits Descrizione but not this field.
        /// </summary>
        [LunghezzaMax(25)]
        public string DescrizioneRegistratoreCassa
        {
            get { return descrizioneregistratorecassa; }
            set
            {
                descrizioneregistratorecassa = value;
                OnPropertyChanged("DescrizioneRegistratoreCassa");
            }
        }
        private string descrizioneaggiuntiva;
        /// <summary>
        /// Both this field and Immagine carry a LunghezzaMax of 999, the widest text limit in the
        /// class.
        /// </summary>
        [LunghezzaMax(999)]
        public string DescrizioneAggiuntiva
        {
            get { return descrizioneaggiuntiva; }
            set
            {
                descrizioneaggiuntiva = value;
                OnPropertyChanged("DescrizioneAggiuntiva");
            }
        }
        private string immagine;
        [LunghezzaMax(999)]
        public string Immagine
        {
            get { return immagine; }
            set
            {
                immagine = value;
                OnPropertyChanged("Immagine");
            }
        }
        private Nullable<DateTime> datafineutilizzo;
        /// <summary>
        /// Null means no date is set; Servizi assigns null explicitly, which still raises a
        /// notification.
        /// </summary>
        public Nullable<DateTime> DataFineUtilizzo
        {
            get { return datafineutilizzo; }
            set
            {
                datafineutilizzo = value;
                OnPropertyChanged("DataFineUtilizzo");
            }
        }
        private Nullable<decimal> pesolordo;
        /// <summary>
        /// PesoNetto and Volume declare the same pair, 4 and 3; these values are only declared
        /// here, since the indexer checks none of the digit attributes.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(3)]
        public Nullable<decimal> PesoLordo
        {
            get { return pesolordo; }
            set
            {
                pesolordo = value;
                OnPropertyChanged("PesoLordo");
            }
        }
        private Nullable<decimal> pesonetto;
        [CifreIntere(4)]
        [CifreDecimali(3)]
        public Nullable<decimal> PesoNetto
        {
            get { return pesonetto; }
            set
            {
                pesonetto = value;
                OnPropertyChanged("PesoNetto");
            }
        }
        private Nullable<decimal> volume;
        [CifreIntere(4)]
        [CifreDecimali(3)]
        public Nullable<decimal> Volume
        {
            get { return volume; }
            set
            {
                volume = value;
                OnPropertyChanged("Volume");
            }
        }
        private byte composizionecolli;
        /// <summary>
        /// A byte holds 0 to 255; an int must be cast to assign it, and an unchecked cast wraps, so
        /// (byte)300 stores 44. Servizi starts this and CoefficienteColli at 1.
        /// </summary>
        [CifreIntere(2)]
        public byte ComposizioneColli
        {
            get { return composizionecolli; }
            set
            {
                composizionecolli = value;
                OnPropertyChanged("ComposizioneColli");
            }
        }
        private byte coefficientecolli;
        [CifreIntere(2)]
        public byte CoefficienteColli
        {
            get { return coefficientecolli; }
            set
            {
                coefficientecolli = value;
                OnPropertyChanged("CoefficienteColli");
            }
        }

        private Nullable<int> idfornitoreabituale;
        public Nullable<int> IdFornitoreAbituale
        {
            get { return idfornitoreabituale; }
            set
            {
                idfornitoreabituale = value;
                OnPropertyChanged("IdFornitoreAbituale");
            }
        }
        private Nullable<decimal> ricaricaminima;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public Nullable<decimal> RicaricaMinima
        {
            get { return ricaricaminima; }
            set
            {
                ricaricaminima = value;
                OnPropertyChanged("RicaricaMinima");
            }
        }
        private Nullable<int> idfornitoreart74;
        public Nullable<int> IdFornitoreArt74
        {
            get { return idfornitoreart74; }
            set
            {
                idfornitoreart74 = value;
                OnPropertyChanged("IdFornitoreArt74");
            }
        }
        private string tipocarico;
        /// <summary>
        /// A one-character code kept as a string, limited by LunghezzaMax(1); Servizi sets both
        /// this and TipoScarico to "P".
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoCarico
        {
            get { return tipocarico; }
            set
            {
                tipocarico = value;
                OnPropertyChanged("TipoCarico");
            }
        }
        private Nullable<decimal> coefficientecarico;
        /// <summary>
        /// Declares 5 and 4, the largest digit pair in the class, shared with CoefficienteScarico.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(4)]
        public Nullable<decimal> CoefficienteCarico
        {
            get { return coefficientecarico; }
            set
            {
                coefficientecarico = value;
                OnPropertyChanged("CoefficienteCarico");
            }
        }
        private string tiposcarico;
        [LunghezzaMax(1)]
        public string TipoScarico
        {
            get { return tiposcarico; }
            set
            {
                tiposcarico = value;
                OnPropertyChanged("TipoScarico");
            }
        }
        private Nullable<decimal> coefficientescarico;
        [CifreIntere(5)]
        [CifreDecimali(4)]
        public Nullable<decimal> CoefficienteScarico
        {
            get { return coefficientescarico; }
            set
            {
                coefficientescarico = value;
                OnPropertyChanged("CoefficienteScarico");
            }
        }
        private bool swprezziivati;
        /// <summary>
        /// The notification string keeps the lowercase sw prefix exactly as the property is
        /// spelled; renaming a property without changing its string leaves listeners told about a
        /// name that no longer exists.
        /// </summary>
        public bool swPrezziIvati
        {
            get { return swprezziivati; }
            set
            {
                swprezziivati = value;
                OnPropertyChanged("swPrezziIvati");
            }
        }
        private Nullable<decimal> prezzovendita;
        /// <summary>
        /// PrezzoVendita and PrezzoAcquisto both declare 5 and 2 and are nullable, so an article
        /// can have no price at all rather than a price of 0.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> PrezzoVendita
        {
            get { return prezzovendita; }
            set
            {
                prezzovendita = value;
                OnPropertyChanged("PrezzoVendita");
            }
        }
        private Nullable<int> idcategoriascontovendita;
        public Nullable<int> IdCategoriaScontoVendita
        {
            get { return idcategoriascontovendita; }
            set
            {
                idcategoriascontovendita = value;
                OnPropertyChanged("IdCategoriaScontoVendita");
            }
        }
        private Nullable<decimal> prezzoacquisto;
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> PrezzoAcquisto
        {
            get { return prezzoacquisto; }
            set
            {
                prezzoacquisto = value;
                OnPropertyChanged("PrezzoAcquisto");
            }
        }
        private Nullable<int> idcategoriascontoacquisti;
        public Nullable<int> IdCategoriaScontoAcquisti
        {
            get { return idcategoriascontoacquisti; }
            set
            {
                idcategoriascontoacquisti = value;
                OnPropertyChanged("IdCategoriaScontoAcquisti");
            }
        }
        private Nullable<int> idcategoriaprovvigionale;
        public Nullable<int> IdCategoriaProvvigionale
        {
            get { return idcategoriaprovvigionale; }
            set
            {
                idcategoriaprovvigionale = value;
                OnPropertyChanged("IdCategoriaProvvigionale");
            }
        }
        private bool swscadenze;
        /// <summary>
        /// Plain bool, so a new instance starts false; Servizi also sets it to false explicitly, as
        /// it does swLotti and swMatricole.
        /// </summary>
        public bool swScadenze
        {
            get { return swscadenze; }
            set
            {
                swscadenze = value;
                OnPropertyChanged("swScadenze");
            }
        }
        private bool swlotti;
        public bool swLotti
        {
            get { return swlotti; }
            set
            {
                swlotti = value;
                OnPropertyChanged("swLotti");
            }
        }
        private string tipoarticolo;
        /// <summary>
        /// Required by the indexer and limited to one character; Servizi sets "M".
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoArticolo
        {
            get { return tipoarticolo; }
            set
            {
                tipoarticolo = value;
                OnPropertyChanged("TipoArticolo");
            }
        }
        private Nullable<int> idsottocontovendita;
        public Nullable<int> IdSottocontoVendita
        {
            get { return idsottocontovendita; }
            set
            {
                idsottocontovendita = value;
                OnPropertyChanged("IdSottocontoVendita");
            }
        }
        private Nullable<int> idsottocontoacquisti;
        public Nullable<int> IdSottocontoAcquisti
        {
            get { return idsottocontoacquisti; }
            set
            {
                idsottocontoacquisti = value;
                OnPropertyChanged("IdSottocontoAcquisti");
            }
        }
        private Nullable<int> idarticolofatturadifferita;
        public Nullable<int> IdArticoloFatturaDifferita
        {
            get { return idarticolofatturadifferita; }
            set
            {
                idarticolofatturadifferita = value;
                OnPropertyChanged("IdArticoloFatturaDifferita");
            }
        }
        private Nullable<int> iddepositopreferenziale;
        public Nullable<int> IdDepositoPreferenziale
        {
            get { return iddepositopreferenziale; }
            set
            {
                iddepositopreferenziale = value;
                OnPropertyChanged("IdDepositoPreferenziale");
            }
        }
        private Nullable<int> fitonumeroregistrazione;
        /// <summary>
        /// FitoNumeroRegistrazione and IntraCPA2008 are the int properties that declare
        /// CifreIntere(6).
        /// </summary>
        [CifreIntere(6)]
        public Nullable<int> FitoNumeroRegistrazione
        {
            get { return fitonumeroregistrazione; }
            set
            {
                fitonumeroregistrazione = value;
                OnPropertyChanged("FitoNumeroRegistrazione");
            }
        }
        private string fitoclassetossicologica;
        [LunghezzaMax(5)]
        public string FitoClasseTossicologica
        {
            get { return fitoclassetossicologica; }
            set
            {
                fitoclassetossicologica = value;
                OnPropertyChanged("FitoClasseTossicologica");
            }
        }
        private Nullable<decimal> utfcapacita;
        /// <summary>
        /// UtfCapacita and both UtfGrado properties declare 2 and 2, the smallest decimal pair in
        /// the class.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Nullable<decimal> UtfCapacita
        {
            get { return utfcapacita; }
            set
            {
                utfcapacita = value;
                OnPropertyChanged("UtfCapacita");
            }
        }
        private Nullable<decimal> utfgrado01;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Nullable<decimal> UtfGrado01
        {
            get { return utfgrado01; }
            set
            {
                utfgrado01 = value;
                OnPropertyChanged("UtfGrado01");
            }
        }
        private Nullable<decimal> utfgrado02;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Nullable<decimal> UtfGrado02
        {
            get { return utfgrado02; }
            set
            {
                utfgrado02 = value;
                OnPropertyChanged("UtfGrado02");
            }
        }
        private string utfarticolo;
        [LunghezzaMax(18)]
        public string UtfArticolo
        {
            get { return utfarticolo; }
            set
            {
                utfarticolo = value;
                OnPropertyChanged("UtfArticolo");
            }
        }
        private string utffamiglia;
        [LunghezzaMax(4)]
        public string UtfFamiglia
        {
            get { return utffamiglia; }
            set
            {
                utffamiglia = value;
                OnPropertyChanged("UtfFamiglia");
            }
        }
        private string utftipocontrassegno;
        [LunghezzaMax(1)]
        public string UtfTipoContrassegno
        {
            get { return utftipocontrassegno; }
            set
            {
                utftipocontrassegno = value;
                OnPropertyChanged("UtfTipoContrassegno");
            }
        }
        private string utftagliocontrassegno;
        [LunghezzaMax(2)]
        public string UtfTaglioContrassegno
        {
            get { return utftagliocontrassegno; }
            set
            {
                utftagliocontrassegno = value;
                OnPropertyChanged("UtfTaglioContrassegno");
            }
        }
        private Nullable<bool> utfswigp;
        /// <summary>
        /// A Nullable bool with three states, null, true and false; Servizi sets it to false.
        /// </summary>
        public Nullable<bool> UtfswIGP
        {
            get { return utfswigp; }
            set
            {
                utfswigp = value;
                OnPropertyChanged("UtfswIGP");
            }
        }
        private string intranomenclatura;
        [LunghezzaMax(10)]
        public string IntraNomenclatura
        {
            get { return intranomenclatura; }
            set
            {
                intranomenclatura = value;
                OnPropertyChanged("IntraNomenclatura");
            }
        }
        private Nullable<int> intracpa2008;
        [CifreIntere(6)]
        public Nullable<int> IntraCPA2008
        {
            get { return intracpa2008; }
            set
            {
                intracpa2008 = value;
                OnPropertyChanged("IntraCPA2008");
            }
        }
        private string intraprovinciaorigine;
        [LunghezzaMax(2)]
        public string IntraProvinciaOrigine
        {
            get { return intraprovinciaorigine; }
            set
            {
                intraprovinciaorigine = value;
                OnPropertyChanged("IntraProvinciaOrigine");
            }
        }
        private Nullable<int> tcidcolore;
        /// <summary>
        /// The six tc properties are nullable int keys and keep the lowercase tc prefix in their
        /// notification strings.
        /// </summary>
        public Nullable<int> tcIdColore
        {
            get { return tcidcolore; }
            set
            {
                tcidcolore = value;
                OnPropertyChanged("tcIdColore");
            }
        }
        private Nullable<int> tcidtessuto;
        public Nullable<int> tcIdTessuto
        {
            get { return tcidtessuto; }
            set
            {
                tcidtessuto = value;
                OnPropertyChanged("tcIdTessuto");
            }
        }
        private Nullable<int> tcidsettore;
        public Nullable<int> tcIdSettore
        {
            get { return tcidsettore; }
            set
            {
                tcidsettore = value;
                OnPropertyChanged("tcIdSettore");
            }
        }
        private Nullable<int> tcidmotivo;
        public Nullable<int> tcIdMotivo
        {
            get { return tcidmotivo; }
            set
            {
                tcidmotivo = value;
                OnPropertyChanged("tcIdMotivo");
            }
        }
        private Nullable<int> tcidcollezione;
        public Nullable<int> tcIdCollezione
        {
            get { return tcidcollezione; }
            set
            {
                tcidcollezione = value;
                OnPropertyChanged("tcIdCollezione");
            }
        }
        private Nullable<int> tcidstagione;
        public Nullable<int> tcIdStagione
        {
            get { return tcidstagione; }
            set
            {
                tcidstagione = value;
                OnPropertyChanged("tcIdStagione");
            }
        }
        private Nullable<decimal> pezziperconfezione;
        /// <summary>
        /// Servizi starts this and CoefficienteVendita at 1, both declared with 4 and 2.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public Nullable<decimal> PezziPerConfezione
        {
            get { return pezziperconfezione; }
            set
            {
                pezziperconfezione = value;
                OnPropertyChanged("PezziPerConfezione");
            }
        }
        private Nullable<decimal> coefficientevendita;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public Nullable<decimal> CoefficienteVendita
        {
            get { return coefficientevendita; }
            set
            {
                coefficientevendita = value;
                OnPropertyChanged("CoefficienteVendita");
            }
        }
        private string htltiposervizio;
        /// <summary>
        /// Has no length attribute; TipoServizioConverter shows "A", "S" and "M" as labels and any
        /// other value as null. Servizi starts it at "S".
        /// </summary>
        public string htlTipoServizio
        {
            get { return htltiposervizio; }
            set
            {
                htltiposervizio = value;
                OnPropertyChanged("htlTipoServizio");
            }
        }
        private Nullable<bool> htlswaddebitopersona;
        public Nullable<bool> htlswAddebitoPersona
        {
            get { return htlswaddebitopersona; }
            set
            {
                htlswaddebitopersona = value;
                OnPropertyChanged("htlswAddebitoPersona");
            }
        }
        private Nullable<byte> htlperiodicita;
        /// <summary>
        /// A Nullable byte with CifreIntere(2), so null is allowed alongside 0 to 255.
        /// </summary>
        [CifreIntere(2)]
        public Nullable<byte> htlPeriodicita
        {
            get { return htlperiodicita; }
            set
            {
                htlperiodicita = value;
                OnPropertyChanged("htlPeriodicita");
            }
        }
        private Nullable<bool> htlswincidenzasalabreakfast;
        /// <summary>
        /// Breakfast and Dinner are independent of the other dining flags; only Lunch and Cestino
        /// are linked.
        /// </summary>
        public Nullable<bool> htlswIncidenzaSalaBreakfast
        {
            get { return htlswincidenzasalabreakfast; }
            set
            {
                htlswincidenzasalabreakfast = value;
                OnPropertyChanged("htlswIncidenzaSalaBreakfast");
            }
        }
        private Nullable<bool> htlswincidenzasalalunch;
        public Nullable<bool> htlswIncidenzaSalaLunch
        {
            get { return htlswincidenzasalalunch; }
            set
            {
                // Example: with Cestino true, assigning Lunch = true leaves Lunch true and Cestino
                // false; assigning null or false leaves Cestino as it was, because
                // GetValueOrDefault reads null as false.
                htlswincidenzasalalunch = value;
                // Lunch and basket are mutually exclusive: turning lunch on clears basket. Setting
                // the other property raises bridator own notification before this one.
                if (htlswincidenzasalalunch.GetValueOrDefault() && htlswIncidenzaSalaCestino.GetValueOrDefault())
                    htlswIncidenzaSalaCestino = false;
                OnPropertyChanged("htlswIncidenzaSalaLunch");
            }
        }
        private Nullable<bool> htlswincidenzasaladinner;
        public Nullable<bool> htlswIncidenzaSalaDinner
        {
            get { return htlswincidenzasaladinner; }
            set
            {
                htlswincidenzasaladinner = value;
                OnPropertyChanged("htlswIncidenzaSalaDinner");
            }
        }
        private Nullable<bool> htlswvenditapeso;
        public Nullable<bool> htlswVenditaPeso
        {
            get { return htlswvenditapeso; }
            set
            {
                htlswvenditapeso = value;
                OnPropertyChanged("htlswVenditaPeso");
            }
        }
        private Nullable<int> htlidaddebito;
        public Nullable<int> htlIdAddebito
        {
            get { return htlidaddebito; }
            set
            {
                htlidaddebito = value;
                OnPropertyChanged("htlIdAddebito");
            }
        }
        private string areageografica;
        [LunghezzaMax(10)]
        public string AreaGeografica
        {
            get { return areageografica; }
            set
            {
                areageografica = value;
                OnPropertyChanged("AreaGeografica");
            }
        }
        private Nullable<int> annoproduzione;
        [CifreIntere(4)]
        public Nullable<int> AnnoProduzione
        {
            get { return annoproduzione; }
            set
            {
                annoproduzione = value;
                OnPropertyChanged("AnnoProduzione");
            }
        }
        private Nullable<decimal> capacita;
        [CifreIntere(4)]
        [CifreDecimali(3)]
        public Nullable<decimal> Capacita
        {
            get { return capacita; }
            set
            {
                capacita = value;
                OnPropertyChanged("Capacita");
            }
        }
        private Nullable<int> htlidarticoloscarico;
        public Nullable<int> htlIdArticoloScarico
        {
            get { return htlidarticoloscarico; }
            set
            {
                htlidarticoloscarico = value;
                OnPropertyChanged("htlIdArticoloScarico");
            }
        }
        private Nullable<int> htlidunitamisura;
        public Nullable<int> htlIdUnitaMisura
        {
            get { return htlidunitamisura; }
            set
            {
                htlidunitamisura = value;
                OnPropertyChanged("htlIdUnitaMisura");
            }
        }
        private Nullable<bool> swcodiceivaservizialberghieri;
        public Nullable<bool> swCodiceIvaServiziAlberghieri
        {
            get { return swcodiceivaservizialberghieri; }
            set
            {
                swcodiceivaservizialberghieri = value;
                OnPropertyChanged("swCodiceIvaServiziAlberghieri");
            }
        }
        private string gestionematricole;
        /// <summary>
        /// GestioneMatricole and swMatricole are separate properties with no link between them in
        /// this class; Servizi sets them to null and false.
        /// </summary>
        [LunghezzaMax(1)]
        public string GestioneMatricole
        {
            get { return gestionematricole; }
            set
            {
                gestionematricole = value;
                OnPropertyChanged("GestioneMatricole");
            }
        }
        private bool swmatricole;
        public bool swMatricole
        {
            get { return swmatricole; }
            set
            {
                swmatricole = value;
                OnPropertyChanged("swMatricole");
            }
        }
        private Nullable<bool> htlswpiattolibero;
        public Nullable<bool> htlswPiattoLibero
        {
            get { return htlswpiattolibero; }
            set
            {
                htlswpiattolibero = value;
                OnPropertyChanged("htlswPiattoLibero");
            }
        }
        private string codicefrigobar;
        /// <summary>
        /// Neither CodiceFrigobar nor DescrizioneAnalitica carries a LunghezzaMax attribute, unlike
        /// most other text properties.
        /// </summary>
        public string CodiceFrigobar
        {
            get { return codicefrigobar; }
            set
            {
                codicefrigobar = value;
                OnPropertyChanged("CodiceFrigobar");
            }
        }
        private string descrizioneanalitica;
        public string DescrizioneAnalitica
        {
            get { return descrizioneanalitica; }
            set
            {
                descrizioneanalitica = value;
                OnPropertyChanged("DescrizioneAnalitica");
            }
        }
        private Nullable<bool> htlswgpamenuprezzofisso;
        public Nullable<bool> htlswGPAMenuPrezzoFisso
        {
            get { return htlswgpamenuprezzofisso; }
            set
            {
                htlswgpamenuprezzofisso = value;
                OnPropertyChanged("htlswGPAMenuPrezzoFisso");
            }
        }
        private Nullable<bool> htlswgparestituzioneservizio;
        public Nullable<bool> htlswGPARestituzioneServizio
        {
            get { return htlswgparestituzioneservizio; }
            set
            {
                htlswgparestituzioneservizio = value;
                OnPropertyChanged("htlswGPARestituzioneServizio");
            }
        }
        private Nullable<bool> swpiattofreddo;
        public Nullable<bool> swPiattoFreddo
        {
            get { return swpiattofreddo; }
            set
            {
                swpiattofreddo = value;
                OnPropertyChanged("swPiattoFreddo");
            }
        }
        private Tabelle colore;
        /// <summary>
        /// The only property typed as Tabelle from Libreria.GestioneTabelle rather than a key or a
        /// plain value; it is not checked by the indexer.
        /// </summary>
        public Tabelle Colore
        {
            get { return colore; }
            set
            {
                colore = value;
                OnPropertyChanged("Colore");
            }
        }
        private string htltipoprezzo;
        public string htlTipoPrezzo
        {
            get { return htltipoprezzo; }
            set
            {
                htltipoprezzo = value;
                OnPropertyChanged("htlTipoPrezzo");
            }
        }
        private Nullable<bool> htlswincidenzasalacestino;
        /// <summary>
        /// Mirror of Lunch: setting this true while Lunch is true sets Lunch to false through its
        /// setter.
        /// </summary>
        public Nullable<bool> htlswIncidenzaSalaCestino
        {
            get { return htlswincidenzasalacestino; }
            set
            {
                htlswincidenzasalacestino = value;
                // The linked setter cannot call back here: by the time Lunch's setter runs it
                // receives false, so its own check fails. Trace: Lunch true, Cestino set true,
                // Lunch set false and notified, then Cestino notified.
                if (htlswincidenzasalacestino.GetValueOrDefault() && htlswIncidenzaSalaLunch.GetValueOrDefault())
                    htlswIncidenzaSalaLunch = false;
                // Raised after any change to Lunch, so a listener sees Lunch's notification first
                // when both change.
                OnPropertyChanged("htlswIncidenzaSalaCestino");
            }
        }
        private Nullable<bool> htlswscontoai;
        public Nullable<bool> htlswScontoAI
        {
            get { return htlswscontoai; }
            set
            {
                htlswscontoai = value;
                OnPropertyChanged("htlswScontoAI");
            }
        }
        private Nullable<bool> htlswprezzoforfait;
        public Nullable<bool> htlswPrezzoForfait
        {
            get { return htlswprezzoforfait; }
            set
            {
                htlswprezzoforfait = value;
                OnPropertyChanged("htlswPrezzoForfait");
            }
        }
        private Nullable<bool> htlswserviziomance;
        public Nullable<bool> htlswServizioMance
        {
            get { return htlswserviziomance; }
            set
            {
                htlswserviziomance = value;
                OnPropertyChanged("htlswServizioMance");
            }
        }


        /// <summary>
        /// Always null, so no message covers the whole object; errors are reported only per column
        /// through the indexer.
        /// </summary>
        public string Error { get { return null; } }
        /// <summary>
        /// Runs all four required-field checks on every lookup and returns "Campo obbligatorio"
        /// only when the requested column is the empty one.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset at the start of each lookup and cleared by any empty required
                // field, whichever column was asked, so after any call it reflects the whole
                // record.
                IsValid = true;
                string ritorno = null;
                string Obbligatorio = "Campo obbligatorio";
                // Example: Codice "A1", Descrizione empty, CodiceIva "10", TipoArticolo "M";
                // asking for "Codice" returns null yet leaves IsValid false, while asking for
                // "Descrizione" returns the message.
                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    // A column name can match only one of the four checks, so a message set here
                    // is never replaced by a later check.
                    if (columnName == "Codice")
                        ritorno = Obbligatorio;
                }
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        ritorno = Obbligatorio;
                }
                if (string.IsNullOrEmpty(CodiceIva))
                {
                    IsValid = false;
                    if (columnName == "CodiceIva")
                        ritorno = Obbligatorio;
                }
                if (string.IsNullOrEmpty(TipoArticolo))
                {
                    IsValid = false;
                    if (columnName == "TipoArticolo")
                        ritorno = Obbligatorio;
                }
                // Any column other than the four returns null, including those with length or
                // digit attributes.
                return ritorno;
            }
        }

        private string categoriamerceologica;
        /// <summary>
        /// Declared after the indexer as a plain string, with no length attribute and no required
        /// check.
        /// </summary>
        public string CategoriaMerceologica
        {
            get { return categoriamerceologica; }
            set
            {
                categoriamerceologica = value;
                OnPropertyChanged("CategoriaMerceologica");
            }
        }


    }
}
