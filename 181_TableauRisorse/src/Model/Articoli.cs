/*
 * Holds one item record as a long list of fields, each exposed through a property whose setter
 * stores the value and raises a change notification inherited from ZENRELORModel. The string
 * indexer implements IDataErrorInfo. A binding layer asks it about one column at a time, and on
 * each call it re-runs every required-field check, sets the inherited IsValid flag for the whole
 * object, and returns a message only for the column asked about. LunghezzaMax, CifreIntere and
 * CifreDecimali attributes decorate many properties, but the indexer does not read them. Prezzo,
 * declared last, is a plain decimal outside the validation.
 */
using Libreria;
using System;

namespace TableauRisorse.Model
{
    /// <summary>
    /// Data model for an item row, validated through IDataErrorInfo. Each setter raises
    /// OnPropertyChanged with the literal property name, so renaming a property without renaming
    /// bridator string silently breaks binding and validation refresh.
    /// </summary>
    public class Articoli : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        /// <summary>
        /// Backing field for Id. Id is not among the indexer's checks, so a new record with Id 0
        /// still validates.
        /// </summary>
        int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// Declared as short, not int. The indexer treats 0 as missing, so a freshly constructed
        /// item fails on IdAziende until a nonzero value is set.
        /// </summary>
        short idaziende;
        public short IdAziende
        {
            get { return idaziende; }
            set { idaziende = value; OnPropertyChanged("IdAziende"); }
        }

        string codice;
        /// <summary>
        /// Codice is required, and the indexer tests it with string.IsNullOrEmpty. Null and ""
        /// fail, but " " (a single space) passes. The indexer does not check the value 18 carried
        /// by LunghezzaMax.
        /// </summary>
        [LunghezzaMax(18)]
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        /// <summary>
        /// Nullable keys such as IdProduttore are optional. Null is a valid state here, and the
        /// indexer never inspects them.
        /// </summary>
        short? idproduttore;
        public short? IdProduttore
        {
            get { return idproduttore; }
            set { idproduttore = value; OnPropertyChanged("IdProduttore"); }
        }

        string descrizione;
        /// <summary>
        /// Required with the same rule as Codice: null or "" is reported, whitespace is accepted.
        /// </summary>
        [LunghezzaMax(100)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        int? idgruppomerce;
        public int? IdGruppoMerce
        {
            get { return idgruppomerce; }
            set { idgruppomerce = value; OnPropertyChanged("IdGruppoMerce"); }
        }

        int? idarticololicenza;
        /// <summary>
        /// IdArticoloLicenza and IdArticoloCanone hold only nullable int keys, not the referenced
        /// items. No check here requires them or compares them with Id.
        /// </summary>
        public int? IdArticoloLicenza
        {
            get { return idarticololicenza; }
            set { idarticololicenza = value; OnPropertyChanged("IdArticoloLicenza"); }
        }

        int? idarticolocanone;
        public int? IdArticoloCanone
        {
            get { return idarticolocanone; }
            set { idarticolocanone = value; OnPropertyChanged("IdArticoloCanone"); }
        }

        /// <summary>
        /// Non-nullable int, so "not chosen" can only be represented as 0. That is exactly what the
        /// indexer flags as missing, so a unit whose key is 0 could never pass validation.
        /// </summary>
        int idunitamisura;
        public int IdUnitaMisura
        {
            get { return idunitamisura; }
            set { idunitamisura = value; OnPropertyChanged("IdUnitaMisura"); }
        }

        string codiceiva;
        /// <summary>
        /// Third required string, checked with IsNullOrEmpty like Codice and Descrizione.
        /// </summary>
        [LunghezzaMax(10)]
        public string CodiceIva
        {
            get { return codiceiva; }
            set { codiceiva = value; OnPropertyChanged("CodiceIva"); }
        }

        int? idcodicearticolovuoto;
        public int? IdCodiceArticoloVuoto
        {
            get { return idcodicearticolovuoto; }
            set { idcodicearticolovuoto = value; OnPropertyChanged("IdCodiceArticoloVuoto"); }
        }

        string descrizioneregistratorecassa;
        [LunghezzaMax(25)]
        public string DescrizioneRegistratoreCassa
        {
            get { return descrizioneregistratorecassa; }
            set { descrizioneregistratorecassa = value; OnPropertyChanged("DescrizioneRegistratoreCassa"); }
        }

        string descrizioneaggiuntiva;
        /// <summary>
        /// Carries LunghezzaMax(999). The swRichiestaDescrizioneAggiuntiva flag further down is
        /// separate, and nothing in this class requires this text when that flag is true.
        /// </summary>
        [LunghezzaMax(999)]
        public string DescrizioneAggiuntiva
        {
            get { return descrizioneaggiuntiva; }
            set { descrizioneaggiuntiva = value; OnPropertyChanged("DescrizioneAggiuntiva"); }
        }

        string immagine;
        /// <summary>
        /// Immagine is stored as a plain string. The model does no loading and no path checks.
        /// </summary>
        [LunghezzaMax(999)]
        public string Immagine
        {
            get { return immagine; }
            set { immagine = value; OnPropertyChanged("Immagine"); }
        }

        /// <summary>
        /// Nullable date with no check. Null is accepted, and the indexer does not compare it with
        /// any other value.
        /// </summary>
        DateTime? datafineutilizzo;
        public DateTime? DataFineUtilizzo
        {
            get { return datafineutilizzo; }
            set { datafineutilizzo = value; OnPropertyChanged("DataFineUtilizzo"); }
        }

        decimal? pesolordo;
        /// <summary>
        /// PesoLordo, PesoNetto and Volume share the same CifreIntere(4)/CifreDecimali(3) pair.
        /// Nothing in this class compares gross and net weight, so a PesoNetto larger than
        /// PesoLordo is accepted.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(3)]
        public decimal? PesoLordo
        {
            get { return pesolordo; }
            set { pesolordo = value; OnPropertyChanged("PesoLordo"); }
        }

        decimal? pesonetto;
        [CifreIntere(4)]
        [CifreDecimali(3)]
        public decimal? PesoNetto
        {
            get { return pesonetto; }
            set { pesonetto = value; OnPropertyChanged("PesoNetto"); }
        }

        decimal? volume;
        [CifreIntere(4)]
        [CifreDecimali(3)]
        public decimal? Volume
        {
            get { return volume; }
            set { volume = value; OnPropertyChanged("Volume"); }
        }

        byte composizionecolli;
        /// <summary>
        /// A byte ranges over 0–255. The indexer rejects only 0, so any value from 1 to 255 passes,
        /// whatever value CifreIntere(2) carries.
        /// </summary>
        [CifreIntere(2)]
        public byte ComposizioneColli
        {
            get { return composizionecolli; }
            set { composizionecolli = value; OnPropertyChanged("ComposizioneColli"); }
        }

        byte coefficientecolli;
        /// <summary>
        /// Same byte rule as ComposizioneColli: only 0 is reported by the indexer.
        /// </summary>
        [CifreIntere(2)]
        public byte CoefficienteColli
        {
            get { return coefficientecolli; }
            set { coefficientecolli = value; OnPropertyChanged("CoefficienteColli"); }
        }

        int? idfornitoreabituale;
        public int? IdFornitoreAbituale
        {
            get { return idfornitoreabituale; }
            set { idfornitoreabituale = value; OnPropertyChanged("IdFornitoreAbituale"); }
        }

        decimal? ricaricaminima;
        /// <summary>
        /// Optional nullable decimal. No sign or range check is made, so a negative value is
        /// accepted by this class.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? RicaricaMinima
        {
            get { return ricaricaminima; }
            set { ricaricaminima = value; OnPropertyChanged("RicaricaMinima"); }
        }

        int? idfornitoreart74;
        public int? IdFornitoreArt74
        {
            get { return idfornitoreart74; }
            set { idfornitoreart74 = value; OnPropertyChanged("IdFornitoreArt74"); }
        }

        string tipocarico;
        /// <summary>
        /// The indexer requires at least one character here, and LunghezzaMax(1) is the attribute
        /// attached. TipoScarico and TipoArticolo follow the same pattern.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoCarico
        {
            get { return tipocarico; }
            set { tipocarico = value; OnPropertyChanged("TipoCarico"); }
        }

        decimal? coefficientecarico;
        /// <summary>
        /// Not required, even though TipoCarico is. A null coefficient passes validation alongside
        /// a filled TipoCarico.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(4)]
        public decimal? CoefficienteCarico
        {
            get { return coefficientecarico; }
            set { coefficientecarico = value; OnPropertyChanged("CoefficienteCarico"); }
        }

        string tiposcarico;
        [LunghezzaMax(1)]
        public string TipoScarico
        {
            get { return tiposcarico; }
            set { tiposcarico = value; OnPropertyChanged("TipoScarico"); }
        }

        decimal? coefficientescarico;
        [CifreIntere(5)]
        [CifreDecimali(4)]
        public decimal? CoefficienteScarico
        {
            get { return coefficientescarico; }
            set { coefficientescarico = value; OnPropertyChanged("CoefficienteScarico"); }
        }

        bool swprezziivati;
        /// <summary>
        /// Non-nullable bool, so it starts false and cannot be "unset". The bool? flags further
        /// down start as null and have three states.
        /// </summary>
        public bool swPrezziIvati
        {
            get { return swprezziivati; }
            set { swprezziivati = value; OnPropertyChanged("swPrezziIvati"); }
        }

        decimal? prezzovendita;
        /// <summary>
        /// PrezzoVendita and PrezzoAcquisto are optional nullable decimals. The non-nullable Prezzo
        /// declared after the indexer is a separate property.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(6)]
        public decimal? PrezzoVendita
        {
            get { return prezzovendita; }
            set { prezzovendita = value; OnPropertyChanged("PrezzoVendita"); }
        }

        int? idcategoriascontovendita;
        public int? IdCategoriaScontoVendita
        {
            get { return idcategoriascontovendita; }
            set { idcategoriascontovendita = value; OnPropertyChanged("IdCategoriaScontoVendita"); }
        }

        decimal? prezzoacquisto;
        [CifreIntere(7)]
        [CifreDecimali(6)]
        public decimal? PrezzoAcquisto
        {
            get { return prezzoacquisto; }
            set { prezzoacquisto = value; OnPropertyChanged("PrezzoAcquisto"); }
        }

        int? idcategoriascontoacquisti;
        public int? IdCategoriaScontoAcquisti
        {
            get { return idcategoriascontoacquisti; }
            set { idcategoriascontoacquisti = value; OnPropertyChanged("IdCategoriaScontoAcquisti"); }
        }

        int? idcategoriaprovvigionale;
        public int? IdCategoriaProvvigionale
        {
            get { return idcategoriaprovvigionale; }
            set { idcategoriaprovvigionale = value; OnPropertyChanged("IdCategoriaProvvigionale"); }
        }

        bool swscadenze;
        /// <summary>
        /// swScadenze, swMatricole and swLotti are plain bools that default to false.
        /// GestioneMatricole further down is a separate one-character string, and no code here
        /// keeps it consistent with swMatricole.
        /// </summary>
        public bool swScadenze
        {
            get { return swscadenze; }
            set { swscadenze = value; OnPropertyChanged("swScadenze"); }
        }

        bool swmatricole;
        public bool swMatricole
        {
            get { return swmatricole; }
            set { swmatricole = value; OnPropertyChanged("swMatricole"); }
        }

        bool swlotti;
        public bool swLotti
        {
            get { return swlotti; }
            set { swlotti = value; OnPropertyChanged("swLotti"); }
        }

        string tipoarticolo;
        /// <summary>
        /// TipoArticolo is the last field in the indexer's check order.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoArticolo
        {
            get { return tipoarticolo; }
            set { tipoarticolo = value; OnPropertyChanged("TipoArticolo"); }
        }

        int? idsottocontovendita;
        public int? IdSottocontoVendita
        {
            get { return idsottocontovendita; }
            set { idsottocontovendita = value; OnPropertyChanged("IdSottocontoVendita"); }
        }

        int? idsottocontoacquisti;
        public int? IdSottocontoAcquisti
        {
            get { return idsottocontoacquisti; }
            set { idsottocontoacquisti = value; OnPropertyChanged("IdSottocontoAcquisti"); }
        }

        int? idarticolofatturadifferita;
        public int? IdArticoloFatturaDifferita
        {
            get { return idarticolofatturadifferita; }
            set { idarticolofatturadifferita = value; OnPropertyChanged("IdArticoloFatturaDifferita"); }
        }

        int? iddepositopreferenziale;
        public int? IdDepositoPreferenziale
        {
            get { return iddepositopreferenziale; }
            set { iddepositopreferenziale = value; OnPropertyChanged("IdDepositoPreferenziale"); }
        }

        int? fitonumeroregistrazione;
        /// <summary>
        /// int? with CifreIntere(6). The attribute does not narrow the property's own range, which
        /// remains that of Int32 plus null.
        /// </summary>
        [CifreIntere(6)]
        public int? FitoNumeroRegistrazione
        {
            get { return fitonumeroregistrazione; }
            set { fitonumeroregistrazione = value; OnPropertyChanged("FitoNumeroRegistrazione"); }
        }

        string fitoclassetossicologica;
        [LunghezzaMax(5)]
        public string FitoClasseTossicologica
        {
            get { return fitoclassetossicologica; }
            set { fitoclassetossicologica = value; OnPropertyChanged("FitoClasseTossicologica"); }
        }

        decimal? utfcapacita;
        /// <summary>
        /// UtfCapacita, UtfGrado01 and UtfGrado02 share CifreIntere(2)/CifreDecimali(2). No check
        /// ties them to swUtfAlcol.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? UtfCapacita
        {
            get { return utfcapacita; }
            set { utfcapacita = value; OnPropertyChanged("UtfCapacita"); }
        }

        decimal? utfgrado01;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? UtfGrado01
        {
            get { return utfgrado01; }
            set { utfgrado01 = value; OnPropertyChanged("UtfGrado01"); }
        }

        decimal? utfgrado02;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? UtfGrado02
        {
            get { return utfgrado02; }
            set { utfgrado02 = value; OnPropertyChanged("UtfGrado02"); }
        }

        string utfarticolo;
        [LunghezzaMax(18)]
        public string UtfArticolo
        {
            get { return utfarticolo; }
            set { utfarticolo = value; OnPropertyChanged("UtfArticolo"); }
        }

        string utffamiglia;
        [LunghezzaMax(4)]
        public string UtfFamiglia
        {
            get { return utffamiglia; }
            set { utffamiglia = value; OnPropertyChanged("UtfFamiglia"); }
        }

        string utftipocontrassegno;
        [LunghezzaMax(1)]
        public string UtfTipoContrassegno
        {
            get { return utftipocontrassegno; }
            set { utftipocontrassegno = value; OnPropertyChanged("UtfTipoContrassegno"); }
        }

        string utftagliocontrassegno;
        [LunghezzaMax(2)]
        public string UtfTaglioContrassegno
        {
            get { return utftagliocontrassegno; }
            set { utftagliocontrassegno = value; OnPropertyChanged("UtfTaglioContrassegno"); }
        }

        bool? utfswigp;
        /// <summary>
        /// Nullable bool, so null, true and false are distinct states, and any bound control must
        /// accept null.
        /// </summary>
        public bool? UtfswIGP
        {
            get { return utfswigp; }
            set { utfswigp = value; OnPropertyChanged("UtfswIGP"); }
        }

        string intranomenclatura;
        [LunghezzaMax(10)]
        public string IntraNomenclatura
        {
            get { return intranomenclatura; }
            set { intranomenclatura = value; OnPropertyChanged("IntraNomenclatura"); }
        }

        int? intracpa2008;
        /// <summary>
        /// Stored as an int? rather than a string. CifreIntere(6) is the only attribute attached.
        /// </summary>
        [CifreIntere(6)]
        public int? IntraCPA2008
        {
            get { return intracpa2008; }
            set { intracpa2008 = value; OnPropertyChanged("IntraCPA2008"); }
        }

        string intraprovinciaorigine;
        [LunghezzaMax(2)]
        public string IntraProvinciaOrigine
        {
            get { return intraprovinciaorigine; }
            set { intraprovinciaorigine = value; OnPropertyChanged("IntraProvinciaOrigine"); }
        }

        int? tcidcolore;
        /// <summary>
        /// The tc-prefixed keys are all optional int? values with no validation.
        /// </summary>
        public int? tcIdColore
        {
            get { return tcidcolore; }
            set { tcidcolore = value; OnPropertyChanged("tcIdColore"); }
        }

        int? tcidtessuto;
        public int? tcIdTessuto
        {
            get { return tcidtessuto; }
            set { tcidtessuto = value; OnPropertyChanged("tcIdTessuto"); }
        }

        int? tcidsettore;
        public int? tcIdSettore
        {
            get { return tcidsettore; }
            set { tcidsettore = value; OnPropertyChanged("tcIdSettore"); }
        }

        int? tcidmotivo;
        public int? tcIdMotivo
        {
            get { return tcidmotivo; }
            set { tcidmotivo = value; OnPropertyChanged("tcIdMotivo"); }
        }

        int? tcidcollezione;
        public int? tcIdCollezione
        {
            get { return tcidcollezione; }
            set { tcidcollezione = value; OnPropertyChanged("tcIdCollezione"); }
        }

        int? tcidstagione;
        public int? tcIdStagione
        {
            get { return tcidstagione; }
            set { tcidstagione = value; OnPropertyChanged("tcIdStagione"); }
        }

        string htltiposervizio;
        /// <summary>
        /// Unlike most strings in this class, htlTipoServizio has neither a LunghezzaMax attribute
        /// nor a required check.
        /// </summary>
        public string htlTipoServizio
        {
            get { return htltiposervizio; }
            set { htltiposervizio = value; OnPropertyChanged("htlTipoServizio"); }
        }

        bool? htlswaddebitopersona;
        public bool? htlswAddebitoPersona
        {
            get { return htlswaddebitopersona; }
            set { htlswaddebitopersona = value; OnPropertyChanged("htlswAddebitoPersona"); }
        }

        byte? htlperiodicita;
        [CifreIntere(2)]
        public byte? htlPeriodicita
        {
            get { return htlperiodicita; }
            set { htlperiodicita = value; OnPropertyChanged("htlPeriodicita"); }
        }

        bool? htlswincidenzasalabreakfast;
        public bool? htlswIncidenzaSalaBreakfast
        {
            get { return htlswincidenzasalabreakfast; }
            set { htlswincidenzasalabreakfast = value; OnPropertyChanged("htlswIncidenzaSalaBreakfast"); }
        }

        bool? htlswincidenzasalalunch;
        public bool? htlswIncidenzaSalaLunch
        {
            get { return htlswincidenzasalalunch; }
            set { htlswincidenzasalalunch = value; OnPropertyChanged("htlswIncidenzaSalaLunch"); }
        }

        bool? htlswincidenzasaladinner;
        public bool? htlswIncidenzaSalaDinner
        {
            get { return htlswincidenzasaladinner; }
            set { htlswincidenzasaladinner = value; OnPropertyChanged("htlswIncidenzaSalaDinner"); }
        }

        bool? htlswvenditapeso;
        public bool? htlswVenditaPeso
        {
            get { return htlswvenditapeso; }
            set { htlswvenditapeso = value; OnPropertyChanged("htlswVenditaPeso"); }
        }

        int? htlidaddebito;
        public int? htlIdAddebito
        {
            get { return htlidaddebito; }
            set { htlidaddebito = value; OnPropertyChanged("htlIdAddebito"); }
        }

        string areageografica;
        [LunghezzaMax(10)]
        public string AreaGeografica
        {
            get { return areageografica; }
            set { areageografica = value; OnPropertyChanged("AreaGeografica"); }
        }

        int? annoproduzione;
        /// <summary>
        /// AnnoProduzione has no range check in the indexer, so any Int32 or null passes here.
        /// </summary>
        [CifreIntere(4)]
        public int? AnnoProduzione
        {
            get { return annoproduzione; }
            set { annoproduzione = value; OnPropertyChanged("AnnoProduzione"); }
        }

        decimal? capacita;
        [CifreIntere(4)]
        [CifreDecimali(3)]
        public decimal? Capacita
        {
            get { return capacita; }
            set { capacita = value; OnPropertyChanged("Capacita"); }
        }

        int? htlidarticoloscarico;
        public int? htlIdArticoloScarico
        {
            get { return htlidarticoloscarico; }
            set { htlidarticoloscarico = value; OnPropertyChanged("htlIdArticoloScarico"); }
        }

        int? htlidunitamisura;
        public int? htlIdUnitaMisura
        {
            get { return htlidunitamisura; }
            set { htlidunitamisura = value; OnPropertyChanged("htlIdUnitaMisura"); }
        }

        string tiposervizioparcellazione;
        [LunghezzaMax(1)]
        public string TipoServizioParcellazione
        {
            get { return tiposervizioparcellazione; }
            set { tiposervizioparcellazione = value; OnPropertyChanged("TipoServizioParcellazione"); }
        }

        bool? htlswgestionepuntiaddebito;
        public bool? htlswGestionePuntiAddebito
        {
            get { return htlswgestionepuntiaddebito; }
            set { htlswgestionepuntiaddebito = value; OnPropertyChanged("htlswGestionePuntiAddebito"); }
        }

        bool? swcodiceivaservizialberghieri;
        public bool? swCodiceIvaServiziAlberghieri
        {
            get { return swcodiceivaservizialberghieri; }
            set { swcodiceivaservizialberghieri = value; OnPropertyChanged("swCodiceIvaServiziAlberghieri"); }
        }

        string gestionematricole;
        /// <summary>
        /// One-character string carrying LunghezzaMax(1). It is not required by the indexer, so
        /// null or "" passes.
        /// </summary>
        [LunghezzaMax(1)]
        public string GestioneMatricole
        {
            get { return gestionematricole; }
            set { gestionematricole = value; OnPropertyChanged("GestioneMatricole"); }
        }

        int? htlswpiattolibero;
        /// <summary>
        /// Declared as int? despite the sw prefix used by the boolean flags. It can hold any
        /// integer or null rather than true/false.
        /// </summary>
        public int? htlswPiattoLibero
        {
            get { return htlswpiattolibero; }
            set { htlswpiattolibero = value; OnPropertyChanged("htlswPiattoLibero"); }
        }

        decimal? pezziperconfezione;
        /// <summary>
        /// Declared as a decimal, so fractional counts such as 2.5 can be stored.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? PezziPerConfezione
        {
            get { return pezziperconfezione; }
            set { pezziperconfezione = value; OnPropertyChanged("PezziPerConfezione"); }
        }

        string codicecatalogo;
        [LunghezzaMax(20)]
        public string CodiceCatalogo
        {
            get { return codicecatalogo; }
            set { codicecatalogo = value; OnPropertyChanged("CodiceCatalogo"); }
        }

        int? idchannelmanager;
        /// <summary>
        /// Optional key with no check; null is accepted.
        /// </summary>
        public int? IdChannelManager
        {
            get { return idchannelmanager; }
            set { idchannelmanager = value; OnPropertyChanged("IdChannelManager"); }
        }

        string codicefrigobar;
        [LunghezzaMax(20)]
        public string CodiceFrigobar
        {
            get { return codicefrigobar; }
            set { codicefrigobar = value; OnPropertyChanged("CodiceFrigobar"); }
        }

        string descrizioneanalitica;
        [LunghezzaMax(999)]
        public string DescrizioneAnalitica
        {
            get { return descrizioneanalitica; }
            set { descrizioneanalitica = value; OnPropertyChanged("DescrizioneAnalitica"); }
        }

        bool? htlswgpamenuprezzofisso;
        public bool? htlswGPAMenuPrezzoFisso
        {
            get { return htlswgpamenuprezzofisso; }
            set { htlswgpamenuprezzofisso = value; OnPropertyChanged("htlswGPAMenuPrezzoFisso"); }
        }

        string htlgpamenusuffisso;
        [LunghezzaMax(2)]
        public string htlGPAMenuSuffisso
        {
            get { return htlgpamenusuffisso; }
            set { htlgpamenusuffisso = value; OnPropertyChanged("htlGPAMenuSuffisso"); }
        }

        bool? htlswgparestituzioneservizio;
        public bool? htlswGPARestituzioneServizio
        {
            get { return htlswgparestituzioneservizio; }
            set { htlswgparestituzioneservizio = value; OnPropertyChanged("htlswGPARestituzioneServizio"); }
        }

        bool? swrichiestadescrizioneaggiuntiva;
        public bool? swRichiestaDescrizioneAggiuntiva
        {
            get { return swrichiestadescrizioneaggiuntiva; }
            set { swrichiestadescrizioneaggiuntiva = value; OnPropertyChanged("swRichiestaDescrizioneAggiuntiva"); }
        }

        bool? swutfalcol;
        public bool? swUtfAlcol
        {
            get { return swutfalcol; }
            set { swutfalcol = value; OnPropertyChanged("swUtfAlcol"); }
        }

        decimal? coefficientevendita;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? CoefficienteVendita
        {
            get { return coefficientevendita; }
            set { coefficientevendita = value; OnPropertyChanged("CoefficienteVendita"); }
        }

        bool? swpiattofreddo;
        public bool? swPiattoFreddo
        {
            get { return swpiattofreddo; }
            set { swpiattofreddo = value; OnPropertyChanged("swPiattoFreddo"); }
        }

        bool? sianswsfuso;
        /// <summary>
        /// sianswSfuso and sianswBiologico are nullable bools, so null stays distinct from false.
        /// </summary>
        public bool? sianswSfuso
        {
            get { return sianswsfuso; }
            set { sianswsfuso = value; OnPropertyChanged("sianswSfuso"); }
        }

        bool? sianswbiologico;
        public bool? sianswBiologico
        {
            get { return sianswbiologico; }
            set { sianswbiologico = value; OnPropertyChanged("sianswBiologico"); }
        }

        string sianmacroarea;
        [LunghezzaMax(2)]
        public string sianMacroArea
        {
            get { return sianmacroarea; }
            set { sianmacroarea = value; OnPropertyChanged("sianMacroArea"); }
        }

        string sianoriginespecifica;
        [LunghezzaMax(3)]
        public string sianOrigineSpecifica
        {
            get { return sianoriginespecifica; }
            set { sianoriginespecifica = value; OnPropertyChanged("sianOrigineSpecifica"); }
        }

        bool? swprezzopezzi;
        public bool? swPrezzoPezzi
        {
            get { return swprezzopezzi; }
            set { swprezzopezzi = value; OnPropertyChanged("swPrezzoPezzi"); }
        }

        string colore;
        [LunghezzaMax(20)]
        public string Colore
        {
            get { return colore; }
            set { colore = value; OnPropertyChanged("Colore"); }
        }

        int? annirinnovo;
        /// <summary>
        /// int? with CifreIntere(2). The indexer does not check it, so null or any Int32 is
        /// accepted.
        /// </summary>
        [CifreIntere(2)]
        public int? AnniRinnovo
        {
            get { return annirinnovo; }
            set { annirinnovo = value; OnPropertyChanged("AnniRinnovo"); }
        }

        /// <summary>
        /// IDataErrorInfo.Error always returns null, so no object-level message is reported.
        /// Per-field messages come only from the indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// Binding calls this with a property name. Each call resets IsValid to true and then runs
        /// all ten required-field checks regardless of columnName. As a result, IsValid describes
        /// the whole object while the return value describes only the column asked about. Example:
        /// with Codice = "A", Descrizione = null and columnName = "Codice", the call returns null
        /// yet leaves IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {

                // IsValid is reset first so that an object which failed earlier becomes valid
                // again once every required field is filled. Without the reset, a false left by an
                // earlier call would persist here.
                IsValid = true;
                String Risultato;
                // Every required field gets the same text; there is no per-field wording.
                String msg = "Campo obbligatorio";
                Risultato = null;

                // Each check clears IsValid unconditionally but writes the message only when the
                // failing field is the one requested. Because each name is compared exactly once,
                // Risultato is assigned at most once per call.
                if (IdAziende == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAziende") Risultato = msg;

                }

                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice") Risultato = msg;

                }

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") Risultato = msg;

                }

                // 0 is the default of int, so an IdUnitaMisura that was never set fails here.
                if (IdUnitaMisura == 0)
                {
                    IsValid = false;
                    if (columnName == "IdUnitaMisura") Risultato = msg;

                }

                if (string.IsNullOrEmpty(CodiceIva))
                {
                    IsValid = false;
                    if (columnName == "CodiceIva") Risultato = msg;

                }

                // Both colli values must be nonzero; a byte left at bridator default of 0 is reported
                // as a required field.
                if (ComposizioneColli == 0)
                {
                    IsValid = false;
                    if (columnName == "ComposizioneColli") Risultato = msg;

                }

                if (CoefficienteColli == 0)
                {
                    IsValid = false;
                    if (columnName == "CoefficienteColli") Risultato = msg;

                }

                // A column named in no check, such as "PesoLordo" or "Prezzo", always gets null,
                // but the call still recomputes IsValid.
                if (string.IsNullOrEmpty(TipoCarico))
                {
                    IsValid = false;
                    if (columnName == "TipoCarico") Risultato = msg;

                }

                if (string.IsNullOrEmpty(TipoScarico))
                {
                    IsValid = false;
                    if (columnName == "TipoScarico") Risultato = msg;

                }

                if (string.IsNullOrEmpty(TipoArticolo))
                {
                    IsValid = false;
                    if (columnName == "TipoArticolo") Risultato = msg;

                }

                // Null tells IDataErrorInfo consumers that the requested column has no error.
                return Risultato;
            }
        }

        /// <summary>
        /// Prezzo is a non-nullable decimal with no attributes and no part in validation. It
        /// defaults to 0.
        /// </summary>
        decimal prezzo;
        public decimal Prezzo
        {
            get { return prezzo; }
            set
            {
                prezzo = value;
                OnPropertyChanged("Prezzo");
            }
        }
    }
}
