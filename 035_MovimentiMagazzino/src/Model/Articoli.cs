/*
 * Holds one item record whose properties each store a private field and raise OnPropertyChanged on
 * every set, even when the value is unchanged. The constructor fills defaults through those same
 * setters, so a fresh instance already carries counts of 1, load and unload types "P" and item
 * type "M". Validation runs through IDataErrorInfo: each lookup by column name re-checks all ten
 * required fields, resets IsValid for the whole record, and returns a message only for the column
 * asked about. Length and digit annotations sit on many properties, but neither the setters nor
 * the indexer check them.
 */
using System;
using Libreria;
using System.ComponentModel;

namespace MovimentiMagazzino.Model
{
    /// <summary>
    /// Item master record bound to WPF editors; every setter raises OnPropertyChanged with the
    /// property name, so a renamed property must keep bridator string in step or bindings stop
    /// refreshing.
    /// </summary>
    public class Articoli : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// The indexer never checks Id, so a value of 0 passes validation, unlike IdAziende and
        /// IdUnitaMisura.
        /// </summary>
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        /// <summary>
        /// Required: a short that stays 0 after construction, so every new record fails validation
        /// here until it is set; the indexer treats 0, not null, as missing.
        /// </summary>
        private short idaziende;
        public short IdAziende
        {
            get { return idaziende; }
            set { idaziende = value; OnPropertyChanged("IdAziende"); }
        }
        private string codice;
        /// <summary>
        /// Required; the indexer tests only for null or empty, so whitespace such as " " passes,
        /// and neither the setter nor the indexer checks the 18 in LunghezzaMax.
        /// </summary>
        [LunghezzaMax(18)]
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }
        /// <summary>
        /// Nullable and not validated: null is allowed, and unlike IdAziende there is no check for
        /// 0.
        /// </summary>
        private short? idproduttore;
        public short? IdProduttore
        {
            get { return idproduttore; }
            set { idproduttore = value; OnPropertyChanged("IdProduttore"); }
        }
        private string descrizione;
        /// <summary>
        /// Required by the indexer with the same null-or-empty test as Codice.
        /// </summary>
        [LunghezzaMax(100)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        private int? idgruppomerce;
        public int? IdGruppoMerce
        {
            get { return idgruppomerce; }
            set { idgruppomerce = value; OnPropertyChanged("IdGruppoMerce"); }
        }
        /// <summary>
        /// IdArticoloLicenza, IdArticoloCanone and the other nullable ids below are stored without
        /// lookup or validation here; null and any number, 0 included, are accepted.
        /// </summary>
        private int? idarticololicenza;
        public int? IdArticoloLicenza
        {
            get { return idarticololicenza; }
            set { idarticololicenza = value; OnPropertyChanged("IdArticoloLicenza"); }
        }
        private int? idarticolocanone;
        public int? IdArticoloCanone
        {
            get { return idarticolocanone; }
            set { idarticolocanone = value; OnPropertyChanged("IdArticoloCanone"); }
        }
        /// <summary>
        /// Required; a non-nullable int that starts at 0, so a new record fails this check until a
        /// value is assigned.
        /// </summary>
        private int idunitamisura;
        public int IdUnitaMisura
        {
            get { return idunitamisura; }
            set { idunitamisura = value; OnPropertyChanged("IdUnitaMisura"); }
        }
        private string codiceiva;
        /// <summary>
        /// Required string that the constructor leaves null, so it is one of the five fields a
        /// fresh record still fails on, with IdAziende, Codice, Descrizione and IdUnitaMisura.
        /// </summary>
        [LunghezzaMax(10)]
        public string CodiceIva
        {
            get { return codiceiva; }
            set { codiceiva = value; OnPropertyChanged("CodiceIva"); }
        }
        private int? idcodicearticolovuoto;
        public int? IdCodiceArticoloVuoto
        {
            get { return idcodicearticolovuoto; }
            set { idcodicearticolovuoto = value; OnPropertyChanged("IdCodiceArticoloVuoto"); }
        }
        /// <summary>
        /// The setter neither trims nor cuts the text to the 25 in its LunghezzaMax annotation; a
        /// 30-character string is stored whole.
        /// </summary>
        private string descrizioneregistratorecassa;
        [LunghezzaMax(25)]
        public string DescrizioneRegistratoreCassa
        {
            get { return descrizioneregistratorecassa; }
            set { descrizioneregistratorecassa = value; OnPropertyChanged("DescrizioneRegistratoreCassa"); }
        }
        private string descrizioneaggiuntiva;
        [LunghezzaMax(999)]
        public string DescrizioneAggiuntiva
        {
            get { return descrizioneaggiuntiva; }
            set { descrizioneaggiuntiva = value; OnPropertyChanged("DescrizioneAggiuntiva"); }
        }
        /// <summary>
        /// Annotated LunghezzaMax(999); the setter stores the string as given and does nothing else
        /// with it.
        /// </summary>
        private string immagine;
        [LunghezzaMax(999)]
        public string Immagine
        {
            get { return immagine; }
            set { immagine = value; OnPropertyChanged("Immagine"); }
        }
        /// <summary>
        /// Nullable; the constructor sets it to null explicitly, which matches the field's default
        /// but still raises a change notification.
        /// </summary>
        private DateTime? datafineutilizzo;
        public DateTime? DataFineUtilizzo
        {
            get { return datafineutilizzo; }
            set { datafineutilizzo = value; OnPropertyChanged("DataFineUtilizzo"); }
        }
        /// <summary>
        /// Like the other decimal? amounts, the setter stores the value exactly as given; no
        /// rounding or range check against its CifreIntere and CifreDecimali annotations happens
        /// here.
        /// </summary>
        private decimal? pesolordo;
        [CifreIntere(4)]
        [CifreDecimali(3)]
        public decimal? PesoLordo
        {
            get { return pesolordo; }
            set { pesolordo = value; OnPropertyChanged("PesoLordo"); }
        }
        private decimal? pesonetto;
        [CifreIntere(4)]
        [CifreDecimali(3)]
        public decimal? PesoNetto
        {
            get { return pesonetto; }
            set { pesonetto = value; OnPropertyChanged("PesoNetto"); }
        }
        private decimal? volume;
        [CifreIntere(4)]
        [CifreDecimali(3)]
        public decimal? Volume
        {
            get { return volume; }
            set { volume = value; OnPropertyChanged("Volume"); }
        }
        /// <summary>
        /// A byte, so 0 to 255; the indexer rejects 0 and the constructor sets 1, so the check
        /// fails only if a caller or binding writes 0.
        /// </summary>
        private byte composizionecolli;
        [CifreIntere(2)]
        public byte ComposizioneColli
        {
            get { return composizionecolli; }
            set { composizionecolli = value; OnPropertyChanged("ComposizioneColli"); }
        }
        /// <summary>
        /// Same rules as ComposizioneColli: defaults to 1, 0 is rejected, byte range 0 to 255.
        /// </summary>
        private byte coefficientecolli;
        [CifreIntere(2)]
        public byte CoefficienteColli
        {
            get { return coefficientecolli; }
            set { coefficientecolli = value; OnPropertyChanged("CoefficienteColli"); }
        }
        private int? idfornitoreabituale;
        public int? IdFornitoreAbituale
        {
            get { return idfornitoreabituale; }
            set { idfornitoreabituale = value; OnPropertyChanged("IdFornitoreAbituale"); }
        }
        private decimal? ricaricaminima;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? RicaricaMinima
        {
            get { return ricaricaminima; }
            set { ricaricaminima = value; OnPropertyChanged("RicaricaMinima"); }
        }
        private int? idfornitoreart74;
        public int? IdFornitoreArt74
        {
            get { return idfornitoreart74; }
            set { idfornitoreart74 = value; OnPropertyChanged("IdFornitoreArt74"); }
        }
        /// <summary>
        /// Required single-letter code that the constructor defaults to "P"; the indexer only
        /// rejects null or empty, so any other letter passes and a longer string is not rejected
        /// either.
        /// </summary>
        private string tipocarico;
        [LunghezzaMax(1)]
        public string TipoCarico
        {
            get { return tipocarico; }
            set { tipocarico = value; OnPropertyChanged("TipoCarico"); }
        }
        /// <summary>
        /// CoefficienteCarico and CoefficienteScarico are optional and not tied in this class to
        /// TipoCarico and TipoScarico; a coefficient may stay null while its type is "P".
        /// </summary>
        private decimal? coefficientecarico;
        [CifreIntere(5)]
        [CifreDecimali(4)]
        public decimal? CoefficienteCarico
        {
            get { return coefficientecarico; }
            set { coefficientecarico = value; OnPropertyChanged("CoefficienteCarico"); }
        }
        /// <summary>
        /// Paired with TipoCarico: the same "P" default and the same null-or-empty check.
        /// </summary>
        private string tiposcarico;
        [LunghezzaMax(1)]
        public string TipoScarico
        {
            get { return tiposcarico; }
            set { tiposcarico = value; OnPropertyChanged("TipoScarico"); }
        }
        private decimal? coefficientescarico;
        [CifreIntere(5)]
        [CifreDecimali(4)]
        public decimal? CoefficienteScarico
        {
            get { return coefficientescarico; }
            set { coefficientescarico = value; OnPropertyChanged("CoefficienteScarico"); }
        }
        private bool swprezziivati;
        public bool swPrezziIvati
        {
            get { return swprezziivati; }
            set { swprezziivati = value; OnPropertyChanged("swPrezziIvati"); }
        }
        /// <summary>
        /// Neither price is required, and neither is adjusted here for swPrezziIvati; the flag and
        /// the prices are stored independently.
        /// </summary>
        private decimal? prezzovendita;
        [CifreIntere(7)]
        [CifreDecimali(6)]
        public decimal? PrezzoVendita
        {
            get { return prezzovendita; }
            set { prezzovendita = value; OnPropertyChanged("PrezzoVendita"); }
        }
        private int? idcategoriascontovendita;
        public int? IdCategoriaScontoVendita
        {
            get { return idcategoriascontovendita; }
            set { idcategoriascontovendita = value; OnPropertyChanged("IdCategoriaScontoVendita"); }
        }
        private decimal? prezzoacquisto;
        [CifreIntere(7)]
        [CifreDecimali(6)]
        public decimal? PrezzoAcquisto
        {
            get { return prezzoacquisto; }
            set { prezzoacquisto = value; OnPropertyChanged("PrezzoAcquisto"); }
        }
        private int? idcategoriascontoacquisti;
        public int? IdCategoriaScontoAcquisti
        {
            get { return idcategoriascontoacquisti; }
            set { idcategoriascontoacquisti = value; OnPropertyChanged("IdCategoriaScontoAcquisti"); }
        }
        private int? idcategoriaprovvigionale;
        public int? IdCategoriaProvvigionale
        {
            get { return idcategoriaprovvigionale; }
            set { idcategoriaprovvigionale = value; OnPropertyChanged("IdCategoriaProvvigionale"); }
        }
        /// <summary>
        /// swScadenze and swMatricole each sit beside a one-letter string, GestioneScadenze and
        /// GestioneMatricole; the constructor sets the flags to false and the strings to null, and
        /// nothing in this class keeps each pair in step.
        /// </summary>
        private bool swscadenze;
        public bool swScadenze
        {
            get { return swscadenze; }
            set { swscadenze = value; OnPropertyChanged("swScadenze"); }
        }
        private bool swmatricole;
        public bool swMatricole
        {
            get { return swmatricole; }
            set { swmatricole = value; OnPropertyChanged("swMatricole"); }
        }
        private bool swlotti;
        public bool swLotti
        {
            get { return swlotti; }
            set { swlotti = value; OnPropertyChanged("swLotti"); }
        }
        /// <summary>
        /// Required; it defaults to "M" in the constructor, so it fails validation only if later
        /// cleared to null or empty.
        /// </summary>
        private string tipoarticolo;
        [LunghezzaMax(1)]
        public string TipoArticolo
        {
            get { return tipoarticolo; }
            set { tipoarticolo = value; OnPropertyChanged("TipoArticolo"); }
        }
        private int? idsottocontovendita;
        public int? IdSottocontoVendita
        {
            get { return idsottocontovendita; }
            set { idsottocontovendita = value; OnPropertyChanged("IdSottocontoVendita"); }
        }
        private int? idsottocontoacquisti;
        public int? IdSottocontoAcquisti
        {
            get { return idsottocontoacquisti; }
            set { idsottocontoacquisti = value; OnPropertyChanged("IdSottocontoAcquisti"); }
        }
        private int? idarticolofatturadifferita;
        public int? IdArticoloFatturaDifferita
        {
            get { return idarticolofatturadifferita; }
            set { idarticolofatturadifferita = value; OnPropertyChanged("IdArticoloFatturaDifferita"); }
        }
        private int? iddepositopreferenziale;
        public int? IdDepositoPreferenziale
        {
            get { return iddepositopreferenziale; }
            set { iddepositopreferenziale = value; OnPropertyChanged("IdDepositoPreferenziale"); }
        }
        /// <summary>
        /// The setter accepts any int value, 1234567 included; nothing in this class checks it
        /// against CifreIntere(6).
        /// </summary>
        private int? fitonumeroregistrazione;
        [CifreIntere(6)]
        public int? FitoNumeroRegistrazione
        {
            get { return fitonumeroregistrazione; }
            set { fitonumeroregistrazione = value; OnPropertyChanged("FitoNumeroRegistrazione"); }
        }
        private decimal? utfcapacita;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? UtfCapacita
        {
            get { return utfcapacita; }
            set { utfcapacita = value; OnPropertyChanged("UtfCapacita"); }
        }
        private decimal? utfgrado01;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? UtfGrado01
        {
            get { return utfgrado01; }
            set { utfgrado01 = value; OnPropertyChanged("UtfGrado01"); }
        }
        private decimal? utfgrado02;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? UtfGrado02
        {
            get { return utfgrado02; }
            set { utfgrado02 = value; OnPropertyChanged("UtfGrado02"); }
        }
        private string utfarticolo;
        [LunghezzaMax(18)]
        public string UtfArticolo
        {
            get { return utfarticolo; }
            set { utfarticolo = value; OnPropertyChanged("UtfArticolo"); }
        }
        private string utffamiglia;
        [LunghezzaMax(4)]
        public string UtfFamiglia
        {
            get { return utffamiglia; }
            set { utffamiglia = value; OnPropertyChanged("UtfFamiglia"); }
        }
        private string utftipocontrassegno;
        [LunghezzaMax(1)]
        public string UtfTipoContrassegno
        {
            get { return utftipocontrassegno; }
            set { utftipocontrassegno = value; OnPropertyChanged("UtfTipoContrassegno"); }
        }
        private string utftagliocontrassegno;
        [LunghezzaMax(2)]
        public string UtfTaglioContrassegno
        {
            get { return utftagliocontrassegno; }
            set { utftagliocontrassegno = value; OnPropertyChanged("UtfTaglioContrassegno"); }
        }
        /// <summary>
        /// Nullable flag that the constructor sets to false rather than leaving null, so a new
        /// record reads false here, not null.
        /// </summary>
        private bool? utfswigp;
        public bool? UtfswIGP
        {
            get { return utfswigp; }
            set { utfswigp = value; OnPropertyChanged("UtfswIGP"); }
        }
        private string intranomenclatura;
        [LunghezzaMax(10)]
        public string IntraNomenclatura
        {
            get { return intranomenclatura; }
            set { intranomenclatura = value; OnPropertyChanged("IntraNomenclatura"); }
        }
        private int? intracpa2008;
        [CifreIntere(6)]
        public int? IntraCPA2008
        {
            get { return intracpa2008; }
            set { intracpa2008 = value; OnPropertyChanged("IntraCPA2008"); }
        }
        private string intraprovinciaorigine;
        [LunghezzaMax(2)]
        public string IntraProvinciaOrigine
        {
            get { return intraprovinciaorigine; }
            set { intraprovinciaorigine = value; OnPropertyChanged("IntraProvinciaOrigine"); }
        }
        /// <summary>
        /// The tc-prefixed ids are nullable and not validated; null and 0 are both accepted.
        /// </summary>
        private int? tcidcolore;
        public int? tcIdColore
        {
            get { return tcidcolore; }
            set { tcidcolore = value; OnPropertyChanged("tcIdColore"); }
        }
        private int? tcidtessuto;
        public int? tcIdTessuto
        {
            get { return tcidtessuto; }
            set { tcidtessuto = value; OnPropertyChanged("tcIdTessuto"); }
        }
        private int? tcidsettore;
        public int? tcIdSettore
        {
            get { return tcidsettore; }
            set { tcidsettore = value; OnPropertyChanged("tcIdSettore"); }
        }
        private int? tcidmotivo;
        public int? tcIdMotivo
        {
            get { return tcidmotivo; }
            set { tcidmotivo = value; OnPropertyChanged("tcIdMotivo"); }
        }
        private int? tcidcollezione;
        public int? tcIdCollezione
        {
            get { return tcidcollezione; }
            set { tcidcollezione = value; OnPropertyChanged("tcIdCollezione"); }
        }
        private int? tcidstagione;
        public int? tcIdStagione
        {
            get { return tcidstagione; }
            set { tcidstagione = value; OnPropertyChanged("tcIdStagione"); }
        }
        /// <summary>
        /// Unlike the short code strings elsewhere in the class, it carries no LunghezzaMax
        /// annotation; text of any length is stored.
        /// </summary>
        private string htltiposervizio;
        public string htlTipoServizio
        {
            get { return htltiposervizio; }
            set { htltiposervizio = value; OnPropertyChanged("htlTipoServizio"); }
        }
        private bool? htlswaddebitopersona;
        public bool? htlswAddebitoPersona
        {
            get { return htlswaddebitopersona; }
            set { htlswaddebitopersona = value; OnPropertyChanged("htlswAddebitoPersona"); }
        }
        /// <summary>
        /// byte?, so null or 0 to 255; the setter does not enforce CifreIntere(2), so 255 is stored
        /// as is.
        /// </summary>
        private byte? htlperiodicita;
        [CifreIntere(2)]
        public byte? htlPeriodicita
        {
            get { return htlperiodicita; }
            set { htlperiodicita = value; OnPropertyChanged("htlPeriodicita"); }
        }
        /// <summary>
        /// Written over several lines like a few other setters, but it behaves the same: store the
        /// value, then notify with the property's exact name.
        /// </summary>
        private bool? htlswincidenzasalabreakfast;
        public bool? htlswIncidenzaSalaBreakfast
        {
            get { return htlswincidenzasalabreakfast; }
            set
            {
                htlswincidenzasalabreakfast = value;
                OnPropertyChanged("htlswIncidenzaSalaBreakfast");
            }
        }
        private bool? htlswincidenzasalalunch;
        public bool? htlswIncidenzaSalaLunch
        {
            get { return htlswincidenzasalalunch; }
            set { htlswincidenzasalalunch = value; OnPropertyChanged("htlswIncidenzaSalaLunch"); }
        }
        private bool? htlswincidenzasaladinner;
        public bool? htlswIncidenzaSalaDinner
        {
            get { return htlswincidenzasaladinner; }
            set { htlswincidenzasaladinner = value; OnPropertyChanged("htlswIncidenzaSalaDinner"); }
        }
        private bool? htlswvenditapeso;
        public bool? htlswVenditaPeso
        {
            get { return htlswvenditapeso; }
            set { htlswvenditapeso = value; OnPropertyChanged("htlswVenditaPeso"); }
        }
        private int? htlidaddebito;
        public int? htlIdAddebito
        {
            get { return htlidaddebito; }
            set { htlidaddebito = value; OnPropertyChanged("htlIdAddebito"); }
        }
        private string areageografica;
        [LunghezzaMax(10)]
        public string AreaGeografica
        {
            get { return areageografica; }
            set { areageografica = value; OnPropertyChanged("AreaGeografica"); }
        }
        private int? annoproduzione;
        [CifreIntere(4)]
        public int? AnnoProduzione
        {
            get { return annoproduzione; }
            set { annoproduzione = value; OnPropertyChanged("AnnoProduzione"); }
        }
        private decimal? capacita;
        [CifreIntere(4)]
        [CifreDecimali(3)]
        public decimal? Capacita
        {
            get { return capacita; }
            set { capacita = value; OnPropertyChanged("Capacita"); }
        }
        private int? htlidarticoloscarico;
        public int? htlIdArticoloScarico
        {
            get { return htlidarticoloscarico; }
            set { htlidarticoloscarico = value; OnPropertyChanged("htlIdArticoloScarico"); }
        }
        private int? htlidunitamisura;
        public int? htlIdUnitaMisura
        {
            get { return htlidunitamisura; }
            set { htlidunitamisura = value; OnPropertyChanged("htlIdUnitaMisura"); }
        }
        private string tiposervizioparcellazione;
        [LunghezzaMax(1)]
        public string TipoServizioParcellazione
        {
            get { return tiposervizioparcellazione; }
            set { tiposervizioparcellazione = value; OnPropertyChanged("TipoServizioParcellazione"); }
        }
        private bool? htlswgestionepuntiaddebito;
        public bool? htlswGestionePuntiAddebito
        {
            get { return htlswgestionepuntiaddebito; }
            set
            {
                htlswgestionepuntiaddebito = value;
                OnPropertyChanged("htlswGestionePuntiAddebito");
            }
        }
        private bool? swcodiceivaservizialberghieri;
        public bool? swCodiceIvaServiziAlberghieri
        {
            get { return swcodiceivaservizialberghieri; }
            set { swcodiceivaservizialberghieri = value; OnPropertyChanged("swCodiceIvaServiziAlberghieri"); }
        }
        private string gestionematricole;
        [LunghezzaMax(1)]
        public string GestioneMatricole
        {
            get { return gestionematricole; }
            set { gestionematricole = value; OnPropertyChanged("GestioneMatricole"); }
        }
        private string gestionescadenze;
        [LunghezzaMax(1)]
        public string GestioneScadenze
        {
            get { return gestionescadenze; }
            set { gestionescadenze = value; OnPropertyChanged("GestioneScadenze"); }
        }
        /// <summary>
        /// Typed int? although the neighbouring sw-prefixed flags are bool or bool?; bindings and
        /// callers must supply a number or null.
        /// </summary>
        private int? htlswpiattolibero;
        public int? htlswPiattoLibero
        {
            get { return htlswpiattolibero; }
            set { htlswpiattolibero = value; OnPropertyChanged("htlswPiattoLibero"); }
        }
        /// <summary>
        /// decimal? that the constructor defaults to 1 through the UnPezzo local, an int that
        /// converts implicitly to decimal?.
        /// </summary>
        private decimal? pezziperconfezione;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? PezziPerConfezione
        {
            get { return pezziperconfezione; }
            set { pezziperconfezione = value; OnPropertyChanged("PezziPerConfezione"); }
        }
        private string codicecatalogo;
        [LunghezzaMax(20)]
        public string CodiceCatalogo
        {
            get { return codicecatalogo; }
            set { codicecatalogo = value; OnPropertyChanged("CodiceCatalogo"); }
        }
        private int? idchannelmanager;
        public int? IdChannelManager
        {
            get { return idchannelmanager; }
            set { idchannelmanager = value; OnPropertyChanged("IdChannelManager"); }
        }
        private string codicefrigobar;
        [LunghezzaMax(20)]
        public string CodiceFrigobar
        {
            get { return codicefrigobar; }
            set { codicefrigobar = value; OnPropertyChanged("CodiceFrigobar"); }
        }
        private string descrizioneanalitica;
        [LunghezzaMax(999)]
        public string DescrizioneAnalitica
        {
            get { return descrizioneanalitica; }
            set { descrizioneanalitica = value; OnPropertyChanged("DescrizioneAnalitica"); }
        }
        private bool? htlswgpamenuprezzofisso;
        public bool? htlswGPAMenuPrezzoFisso
        {
            get { return htlswgpamenuprezzofisso; }
            set { htlswgpamenuprezzofisso = value; OnPropertyChanged("htlswGPAMenuPrezzoFisso"); }
        }
        private string htlgpamenusuffisso;
        [LunghezzaMax(2)]
        public string htlGPAMenuSuffisso
        {
            get { return htlgpamenusuffisso; }
            set { htlgpamenusuffisso = value; OnPropertyChanged("htlGPAMenuSuffisso"); }
        }
        private bool? htlswgparestituzioneservizio;
        public bool? htlswGPARestituzioneServizio
        {
            get { return htlswgparestituzioneservizio; }
            set
            {
                htlswgparestituzioneservizio = value;
                OnPropertyChanged("htlswGPARestituzioneServizio");
            }
        }
        /// <summary>
        /// Nullable flags like this one are left null by the constructor; among the bool?
        /// properties only UtfswIGP gets an explicit false.
        /// </summary>
        private bool? swrichiestadescrizioneaggiuntiva;
        public bool? swRichiestaDescrizioneAggiuntiva
        {
            get { return swrichiestadescrizioneaggiuntiva; }
            set
            {
                swrichiestadescrizioneaggiuntiva = value;
                OnPropertyChanged("swRichiestaDescrizioneAggiuntiva");
            }
        }
        private bool? swprezzopezzi;
        public bool? swPrezzoPezzi
        {
            get { return swprezzopezzi; }
            set { swprezzopezzi = value; OnPropertyChanged("swPrezzoPezzi"); }
        }

        /// <summary>
        /// After it runs, validation still fails on IdAziende, Codice, Descrizione, IdUnitaMisura
        /// and CodiceIva, while the other five required fields already pass. The assignments of
        /// null or false repeat the field defaults and only add a notification.
        /// </summary>
        public Articoli()
        {
            int UnPezzo = 1;
            DataFineUtilizzo = null;
            ComposizioneColli = 1;
            CoefficienteColli = 1;
            TipoCarico = "P";
            TipoScarico = "P";
            swPrezziIvati = false;
            swScadenze = false;
            swMatricole = false;
            GestioneMatricole = null;
            GestioneScadenze = null;
            swLotti = false;
            TipoArticolo = "M";
            PezziPerConfezione = UnPezzo;
            UtfswIGP = false;
        }

        #region IDataErrorInfo Members

        /// <summary>
        /// Always null: no record-level error is ever reported, so only the per-column messages
        /// from the indexer carry validation text.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Called with one property name at a time; it evaluates every required field on each call,
        /// so its work and its effect on IsValid do not depend on which column is asked. Only a
        /// name that exactly matches one of the ten checked property names can get a message; any
        /// other name returns null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset to true and then cleared by any failing check below, so after
                // any call it reflects the whole record. Example: with Codice empty and
                // Descrizione filled, asking for "Descrizione" returns null yet leaves IsValid
                // false.
                IsValid = true;
                // One message is shared by every field; beyond the column name, nothing tells
                // which rule failed.
                string messaggioErrore = "Campo obbligatorio";
                string esito = null;
                // Zero means missing for the numeric required fields; IdAziende is a short, so it
                // starts at 0 on a new record.
                if (IdAziende == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAziende")
                        esito = messaggioErrore;
                }
                // IsNullOrEmpty lets whitespace through: a Codice of " " passes this check.
                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice")
                        esito = messaggioErrore;
                }
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        esito = messaggioErrore;
                }
                if (IdUnitaMisura == 0)
                {
                    IsValid = false;
                    if (columnName == "IdUnitaMisura")
                        esito = messaggioErrore;
                }
                if (string.IsNullOrEmpty(CodiceIva))
                {
                    IsValid = false;
                    if (columnName == "CodiceIva")
                        esito = messaggioErrore;
                }
                // ComposizioneColli and CoefficienteColli start at 1, so these two checks fail
                // only after an explicit 0.
                if (ComposizioneColli == 0)
                {
                    IsValid = false;
                    if (columnName == "ComposizioneColli")
                        esito = messaggioErrore;
                }
                if (CoefficienteColli == 0)
                {
                    IsValid = false;
                    if (columnName == "CoefficienteColli")
                        esito = messaggioErrore;
                }
                if (string.IsNullOrEmpty(TipoCarico))
                {
                    IsValid = false;
                    if (columnName == "TipoCarico")
                        esito = messaggioErrore;
                }
                if (string.IsNullOrEmpty(TipoScarico))
                {
                    IsValid = false;
                    if (columnName == "TipoScarico")
                        esito = messaggioErrore;
                }
                if (string.IsNullOrEmpty(TipoArticolo))
                {
                    IsValid = false;
                    if (columnName == "TipoArticolo")
                        esito = messaggioErrore;
                }
                // esito holds the message of a failing check whose name matched columnName; since
                // the ten names differ, at most one check can match, so no message is overwritten.
                return esito;
            }
        }

        #endregion //Metodi IDataErrorInfo interface

    }
}
