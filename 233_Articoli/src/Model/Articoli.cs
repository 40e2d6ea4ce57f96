/*
 * Holds one article record as a flat set of properties plus child collections. Every setter stores
 * its value and then raises OnPropertyChanged with the property's own name. The constructor fills
 * a few defaults through those same setters. The IDataErrorInfo indexer re-checks the required
 * fields and the weight pair on every call, and records the overall result in the inherited
 * IsValid flag. Tara is derived on read from PesoLordo and PesoNetto, so its value is not kept
 * independently. Of the child collections, only ListaTraduzioni is created at construction; the
 * others stay null until something assigns them.
 */
using Libreria.GestioneTabelle;
using LibreriaMagazzino.Model;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace Articoli.Model
{
	/// <summary>
	/// Implementing IDataErrorInfo lets binding code that supports it ask the string indexer for a
	/// message per property. OnPropertyChanged and IsValid are not declared here, so they come from
	/// the base class.
	/// </summary>
	public class Articoli : Libreria.ZENRELORModel, IDataErrorInfo
    {
		#region Campi e Proprietà
		private int id;
		/// <summary>
		/// Like every setter in this class, this one raises the notification even when the new
		/// value equals the old one. Assigning the same Id twice therefore notifies twice.
		/// </summary>
		public int Id
		{
			get { return id; }
			set { id = value; OnPropertyChanged("Id"); }
		}

		private short idaziende;
		public short IdAziende
		{
			get { return idaziende; }
			set { idaziende = value; OnPropertyChanged("IdAziende"); }
		}

		private string codice;
		/// <summary>
		/// The LunghezzaMax(18) attribute is metadata only in this class. The indexer checks Codice
		/// just for null or empty, so a longer string still passes the validation shown here.
		/// </summary>
		[Libreria.LunghezzaMax(18)]
		public string Codice
		{
			get { return codice; }
			set { codice = value; OnPropertyChanged("Codice"); }
		}

		/// <summary>
		/// IdProduttore is a nullable short, while most other foreign keys here are nullable int.
		/// Any value assigned from an int needs an explicit cast.
		/// </summary>
		private short? idproduttore;
		public short? IdProduttore
		{
			get { return idproduttore; }
			set { idproduttore = value; OnPropertyChanged("IdProduttore"); }
		}

		private string descrizione;
		/// <summary>
		/// Descrizione is required: the indexer reports an empty or null value under the column
		/// name "Descrizione".
		/// </summary>
		[Libreria.LunghezzaMax(50)]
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
		/// IdUnitaMisura is a non-nullable int, so "not chosen" cannot be null. The indexer treats
		/// the default 0 as missing, which makes 0 unusable as a real key.
		/// </summary>
		private int idunitamisura;
		public int IdUnitaMisura
		{
			get { return idunitamisura; }
			set { idunitamisura = value; OnPropertyChanged("IdUnitaMisura"); }
		}

		/// <summary>
		/// CodiceIva is one of the four fields the indexer requires. Null and the empty string both
		/// fail that check.
		/// </summary>
		private string codiceiva;
		[Libreria.LunghezzaMax(10)]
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

		private string descrizioneregistratorecassa;
		[Libreria.LunghezzaMax(25)]
		public string DescrizioneRegistratoreCassa
		{
			get { return descrizioneregistratorecassa; }
			set { descrizioneregistratorecassa = value; OnPropertyChanged("DescrizioneRegistratoreCassa"); }
		}

		private string descrizioneaggiuntiva;
		[Libreria.LunghezzaMax(999)]
		public string DescrizioneAggiuntiva
		{
			get { return descrizioneaggiuntiva; }
			set { descrizioneaggiuntiva = value; OnPropertyChanged("DescrizioneAggiuntiva"); }
		}

		private string immagine;
		[Libreria.LunghezzaMax(999)]
		public string Immagine
		{
			get { return immagine; }
			set { immagine = value; OnPropertyChanged("Immagine"); }
		}

		private DateTime? datafineutilizzo;
		public DateTime? DataFineUtilizzo
		{
			get { return datafineutilizzo; }
			set { datafineutilizzo = value; OnPropertyChanged("DataFineUtilizzo"); }
		}

		/// <summary>
		/// PesoLordo is compared with PesoNetto by the indexer and feeds the Tara getter.
		/// CifreIntere(4) with CifreDecimali(3) is attribute metadata; no digit check on it happens
		/// in this class.
		/// </summary>
		private decimal? pesolordo;
		[Libreria.CifreIntere(4)]
		[Libreria.CifreDecimali(3)]
		public decimal? PesoLordo
		{
			get { return pesolordo; }
			set { pesolordo = value; OnPropertyChanged("PesoLordo"); }
		}

		/// <summary>
		/// Setting PesoNetto changes what Tara returns, because Tara is recomputed from both
		/// weights on every read.
		/// </summary>
		private decimal? pesonetto;
		[Libreria.CifreIntere(4)]
		[Libreria.CifreDecimali(3)]
		public decimal? PesoNetto
		{
			get { return pesonetto; }
			set { pesonetto = value; OnPropertyChanged("PesoNetto"); }
		}

		private decimal? volume;
		[Libreria.CifreIntere(4)]
		[Libreria.CifreDecimali(3)]
		public decimal? Volume
		{
			get { return volume; }
			set { volume = value; OnPropertyChanged("Volume"); }
		}

		/// <summary>
		/// ComposizioneColli is a byte, so it holds 0 to 255 whatever CifreIntere(2) says. The
		/// constructor starts it at 1.
		/// </summary>
		private byte composizionecolli;
		[Libreria.CifreIntere(2)]
		public byte ComposizioneColli
		{
			get { return composizionecolli; }
			set { composizionecolli = value; OnPropertyChanged("ComposizioneColli"); }
		}

		/// <summary>
		/// CoefficienteColli also starts at 1 in the constructor, not at the byte default 0.
		/// </summary>
		private byte coefficientecolli;
		[Libreria.CifreIntere(2)]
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
		[Libreria.CifreIntere(3)]
		[Libreria.CifreDecimali(2)]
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
		/// TipoCarico holds a single-character code and defaults to "P" in the constructor.
		/// TipoScarico follows the same pattern.
		/// </summary>
		private string tipocarico;
		[Libreria.LunghezzaMax(1)]
		public string TipoCarico
		{
			get { return tipocarico; }
			set { tipocarico = value; OnPropertyChanged("TipoCarico"); }
		}
		
		private decimal? coefficientecarico;
		[Libreria.CifreIntere(5)]
		[Libreria.CifreDecimali(4)]
		public decimal? CoefficienteCarico
		{
			get { return coefficientecarico; }
			set { coefficientecarico = value; OnPropertyChanged("CoefficienteCarico"); }
		}

		private string tiposcarico;
		[Libreria.LunghezzaMax(1)]
		public string TipoScarico
		{
			get { return tiposcarico; }
			set { tiposcarico = value; OnPropertyChanged("TipoScarico"); }
		}

		private decimal? coefficientescarico;
		[Libreria.CifreIntere(5)]
		[Libreria.CifreDecimali(4)]
		public decimal? CoefficienteScarico
		{
			get { return coefficientescarico; }
			set { coefficientescarico = value; OnPropertyChanged("CoefficienteScarico"); }
		}

		/// <summary>
		/// The notification name keeps the lower-case "sw" prefix, exactly as the property is
		/// spelled. Any listener matching on names must use "swPrezziIvati" literally.
		/// </summary>
		private bool swprezziivati;
		public bool swPrezziIvati
		{
			get { return swprezziivati; }
			set { swprezziivati = value; OnPropertyChanged("swPrezziIvati"); }
		}

		private decimal? prezzovendita;
		[Libreria.CifreIntere(7)]
		[Libreria.CifreDecimali(6)]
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
		[Libreria.CifreIntere(7)]
		[Libreria.CifreDecimali(6)]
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
		/// TipoArticolo is a one-character code that the constructor sets to "M".
		/// </summary>
		private string tipoarticolo;
		[Libreria.LunghezzaMax(1)]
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
		/// FitoNumeroRegistrazione is nullable, so null means no registration number.
		/// CifreIntere(6) is the only digit rule attached to it.
		/// </summary>
		private int? fitonumeroregistrazione;
		[Libreria.CifreIntere(6)]
		public int? FitoNumeroRegistrazione
		{
			get { return fitonumeroregistrazione; }
			set { fitonumeroregistrazione = value; OnPropertyChanged("FitoNumeroRegistrazione"); }
		}

		private decimal? utfcapacita;
		[Libreria.CifreIntere(2)]
		[Libreria.CifreDecimali(2)]
		public decimal? UtfCapacita
		{
			get { return utfcapacita; }
			set { utfcapacita = value; OnPropertyChanged("UtfCapacita"); }
		}

		private decimal? utfgrado01;
		[Libreria.CifreIntere(2)]
		[Libreria.CifreDecimali(2)]
		public decimal? UtfGrado01
		{
			get { return utfgrado01; }
			set { utfgrado01 = value; OnPropertyChanged("UtfGrado01"); }
		}

		private decimal? utfgrado02;
		[Libreria.CifreIntere(2)]
		[Libreria.CifreDecimali(2)]
		public decimal? UtfGrado02
		{
			get { return utfgrado02; }
			set { utfgrado02 = value; OnPropertyChanged("UtfGrado02"); }
		}

		private string utfarticolo;
		[Libreria.LunghezzaMax(18)]
		public string UtfArticolo
		{
			get { return utfarticolo; }
			set { utfarticolo = value; OnPropertyChanged("UtfArticolo"); }
		}

		private string utffamiglia;
		[Libreria.LunghezzaMax(4)]
		public string UtfFamiglia
		{
			get { return utffamiglia; }
			set { utffamiglia = value; OnPropertyChanged("UtfFamiglia"); }
		}

		private string utftipocontrassegno;
		[Libreria.LunghezzaMax(1)]
		public string UtfTipoContrassegno
		{
			get { return utftipocontrassegno; }
			set { utftipocontrassegno = value; OnPropertyChanged("UtfTipoContrassegno"); }
		}

		private string utftagliocontrassegno;
		[Libreria.LunghezzaMax(2)]
		public string UtfTaglioContrassegno
		{
			get { return utftagliocontrassegno; }
			set { utftagliocontrassegno = value; OnPropertyChanged("UtfTaglioContrassegno"); }
		}

		/// <summary>
		/// UtfswIGP is a nullable bool, yet the constructor sets it to false. A new instance
		/// therefore never starts with null here.
		/// </summary>
		private bool? utfswigp;
		public bool? UtfswIGP
		{
			get { return utfswigp; }
			set { utfswigp = value; OnPropertyChanged("UtfswIGP"); }
		}

		private string intranomenclatura;
		[Libreria.LunghezzaMax(10)]
		public string IntraNomenclatura
		{
			get { return intranomenclatura; }
			set { intranomenclatura = value; OnPropertyChanged("IntraNomenclatura"); }
		}

		private int? intracpa2008;
		[Libreria.CifreIntere(6)]
		public int? IntraCPA2008
		{
			get { return intracpa2008; }
			set { intracpa2008 = value; OnPropertyChanged("IntraCPA2008"); }
		}

		private string intraprovinciaorigine;
		[Libreria.LunghezzaMax(2)]
		public string IntraProvinciaOrigine
		{
			get { return intraprovinciaorigine; }
			set { intraprovinciaorigine = value; OnPropertyChanged("IntraProvinciaOrigine"); }
		}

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

		private string htltiposervizio;
		public string htlTipoServizio
		{
			get { return htltiposervizio; }
			set { htltiposervizio = value; OnPropertyChanged("htlTipoServizio"); }
		}

		/// <summary>
		/// The nullable htl flags (htlswAddebitoPersona and those below) are left unset by the
		/// constructor, so they start as null rather than false.
		/// </summary>
		private bool? htlswaddebitopersona;
		public bool? htlswAddebitoPersona
		{
			get { return htlswaddebitopersona; }
			set { htlswaddebitopersona = value; OnPropertyChanged("htlswAddebitoPersona"); }
		}

		private byte? htlperiodicita;
		[Libreria.CifreIntere(2)]
		public byte? htlPeriodicita
		{
			get { return htlperiodicita; }
			set { htlperiodicita = value; OnPropertyChanged("htlPeriodicita"); }
		}

		private bool? htlswincidenzasalabreakfast;
		public bool? htlswIncidenzaSalaBreakfast
		{
			get { return htlswincidenzasalabreakfast; }
			set { htlswincidenzasalabreakfast = value; OnPropertyChanged("htlswIncidenzaSalaBreakfast"); }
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
		[Libreria.LunghezzaMax(10)]
		public string AreaGeografica
		{
			get { return areageografica; }
			set { areageografica = value; OnPropertyChanged("AreaGeografica"); }
		}

		private int? annoproduzione;
		[Libreria.CifreIntere(4)]
		public int? AnnoProduzione
		{
			get { return annoproduzione; }
			set { annoproduzione = value; OnPropertyChanged("AnnoProduzione"); }
		}

		private decimal? capacita;
		[Libreria.CifreIntere(4)]
		[Libreria.CifreDecimali(3)]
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
		[Libreria.LunghezzaMax(1)]
		public string TipoServizioParcellazione
		{
			get { return tiposervizioparcellazione; }
			set { tiposervizioparcellazione = value; OnPropertyChanged("TipoServizioParcellazione"); }
		}

		private bool? htlswgestionepuntiaddebito;
		public bool? htlswGestionePuntiAddebito
		{
			get { return htlswgestionepuntiaddebito; }
			set { htlswgestionepuntiaddebito = value; OnPropertyChanged("htlswGestionePuntiAddebito"); }
		}

		private bool? swcodiceivaservizialberghieri;
		public bool? swCodiceIvaServiziAlberghieri
		{
			get { return swcodiceivaservizialberghieri; }
			set { swcodiceivaservizialberghieri = value; OnPropertyChanged("swCodiceIvaServiziAlberghieri"); }
		}

		/// <summary>
		/// GestioneMatricole is a one-character string kept next to the swMatricole bool. The
		/// constructor sets swMatricole to false and GestioneMatricole explicitly to null.
		/// </summary>
		private string gestionematricole;
		[Libreria.LunghezzaMax(1)]
		public string GestioneMatricole
		{
			get { return gestionematricole; }
			set { gestionematricole = value; OnPropertyChanged("GestioneMatricole"); }
		}

		/// <summary>
		/// htlswPiattoLibero is typed int?, not bool? like the other sw flags, so bindings and
		/// callers must handle it as a number.
		/// </summary>
		private int? htlswpiattolibero;
		public int? htlswPiattoLibero
		{
			get { return htlswpiattolibero; }
			set { htlswpiattolibero = value; OnPropertyChanged("htlswPiattoLibero"); }
		}

		/// <summary>
		/// PezziPerConfezione starts at 1 through the constructor's int variable v. The int is
		/// converted implicitly to decimal?, giving 1m.
		/// </summary>
		private decimal? pezziperconfezione;
		[Libreria.CifreIntere(4)]
		[Libreria.CifreDecimali(2)]
		public decimal? PezziPerConfezione
		{
			get { return pezziperconfezione; }
			set { pezziperconfezione = value; OnPropertyChanged("PezziPerConfezione"); }
		}

		private decimal? coefficientevendita;
		[Libreria.CifreIntere(4)]
		[Libreria.CifreDecimali(2)]
		public decimal? CoefficienteVendita
		{
			get { return coefficientevendita; }
			set { coefficientevendita = value; OnPropertyChanged("CoefficienteVendita"); }
		}

		private string codicecatalogo;
		[Libreria.LunghezzaMax(20)]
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
		[Libreria.LunghezzaMax(20)]
		public string CodiceFrigobar
		{
			get { return codicefrigobar; }
			set { codicefrigobar = value; OnPropertyChanged("CodiceFrigobar"); }
		}

		private string descrizioneanalitica;
		[Libreria.LunghezzaMax(999)]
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

		private bool? swrichiestadescrizioneaggiuntiva;
		public bool? swRichiestaDescrizioneAggiuntiva
		{
			get { return swrichiestadescrizioneaggiuntiva; }
			set { swrichiestadescrizioneaggiuntiva = value; OnPropertyChanged("swRichiestaDescrizioneAggiuntiva"); }
		}

		private bool? swutfalcol;
		public bool? swUtfAlcol
		{
			get { return swutfalcol; }
			set { swutfalcol = value; OnPropertyChanged("swUtfAlcol"); }
		}

		private bool? swpiattofreddo;
		public bool? swPiattoFreddo
		{
			get { return swpiattofreddo; }
			set { swpiattofreddo = value; OnPropertyChanged("swPiattoFreddo"); }
		}

		private bool? sianswsfuso;
		public bool? sianswSfuso
		{
			get { return sianswsfuso; }
			set { sianswsfuso = value; OnPropertyChanged("sianswSfuso"); }
		}

		private bool? sianswbiologico;
		public bool? sianswBiologico
		{
			get { return sianswbiologico; }
			set { sianswbiologico = value; OnPropertyChanged("sianswBiologico"); }
		}

		private string sianmacroarea;
		[Libreria.LunghezzaMax(2)]
		public string sianMacroArea
		{
			get { return sianmacroarea; }
			set { sianmacroarea = value; OnPropertyChanged("sianMacroArea"); }
		}

		private string sianoriginespecifica;
		[Libreria.LunghezzaMax(3)]
		public string sianOrigineSpecifica
		{
			get { return sianoriginespecifica; }
			set { sianoriginespecifica = value; OnPropertyChanged("sianOrigineSpecifica"); }
		}

		private bool? swprezzopezzi;
		public bool? swPrezzoPezzi
		{
			get { return swprezzopezzi; }
			set { swprezzopezzi = value; OnPropertyChanged("swPrezzoPezzi"); }
		}

		private int? annirinnovo;
		[Libreria.CifreIntere(2)]
		public int? AnniRinnovo
		{
			get { return annirinnovo; }
			set { annirinnovo = value; OnPropertyChanged("AnniRinnovo"); }
		}

		private string conaitipo;
		[Libreria.LunghezzaMax(4)]
		public string ConaiTipo
		{
			get { return conaitipo; }
			set { conaitipo = value; OnPropertyChanged("ConaiTipo"); }
		}

		/// <summary>
		/// ConaiPeso allows 2 integer and 6 decimal digits per its attributes. Those attributes are
		/// not checked in this class.
		/// </summary>
		private decimal? conaipeso;
		[Libreria.CifreIntere(2)]
		[Libreria.CifreDecimali(6)]
		public decimal? ConaiPeso
		{
			get { return conaipeso; }
			set { conaipeso = value; OnPropertyChanged("ConaiPeso"); }
		}

		private bool? swlottoautomatico;
		public bool? swLottoAutomatico
		{
			get { return swlottoautomatico; }
			set { swlottoautomatico = value; OnPropertyChanged("swLottoAutomatico"); }
		}

		private bool? swlottodatacarico;
		public bool? swLottoDataCarico
		{
			get { return swlottodatacarico; }
			set { swlottodatacarico = value; OnPropertyChanged("swLottoDataCarico"); }
		}

		/// <summary>
		/// ModuliCollegati carries no LunghezzaMax attribute, unlike most string properties here.
		/// </summary>
		private string modulicollegati;
		public string ModuliCollegati
		{
			get { return modulicollegati; }
			set { modulicollegati = value; OnPropertyChanged("ModuliCollegati"); }
		}

		private int? idarticolosian;
		public int? IdArticoloSian
		{
			get { return idarticolosian; }
			set { idarticolosian = value; OnPropertyChanged("IdArticoloSian"); }
		}

		private string gestionescadenze;
		[Libreria.LunghezzaMax(1)]
		public string GestioneScadenze
		{
			get { return gestionescadenze; }
			set { gestionescadenze = value; OnPropertyChanged("GestioneScadenze"); }
		}

		private bool? swlottisolodatacarico;
		public bool? swLottiSoloDataCarico
		{
			get { return swlottisolodatacarico; }
			set { swlottisolodatacarico = value; OnPropertyChanged("swLottiSoloDataCarico"); }
		}

		private string nomescientifico;
		[Libreria.LunghezzaMax(30)]
		public string NomeScientifico
		{
			get { return nomescientifico; }
			set { nomescientifico = value; OnPropertyChanged("NomeScientifico"); }
		}

		private bool? swmaterialeinvenduto;
		public bool? swMaterialeInvenduto
		{
			get { return swmaterialeinvenduto; }
			set { swmaterialeinvenduto = value; OnPropertyChanged("swMaterialeInvenduto"); }
		}

		private bool? swescludiscontrino;
		public bool? swEscludiScontrino
		{
			get { return swescludiscontrino; }
			set { swescludiscontrino = value; OnPropertyChanged("swEscludiScontrino"); }
		}

		/// <summary>
		/// MesiScadenzaVendita is nullable, so null means no value has been set. CifreIntere(3) is
		/// metadata only.
		/// </summary>
		private int? mesiscadenzavendita;
		[Libreria.CifreIntere(3)]
		public int? MesiScadenzaVendita
		{
			get { return mesiscadenzavendita; }
			set { mesiscadenzavendita = value; OnPropertyChanged("MesiScadenzaVendita"); }
		}

		/// <summary>
		/// The constructor assigns defaults through the public setters, so each one raises
		/// OnPropertyChanged during construction. A fresh instance has ComposizioneColli 1,
		/// CoefficienteColli 1, TipoCarico "P", TipoScarico "P", TipoArticolo "M",
		/// PezziPerConfezione 1 and CoefficienteVendita 1. All other values keep their language
		/// defaults.
		/// </summary>
		public Articoli()
		{
			// v is an int, and both decimal? properties below receive it through implicit
			// conversion to 1m.
			int v = 1;
			// Assigning null or false repeats the field default, but it still fires a notification
			// for each of these properties.
			DataFineUtilizzo = null;
			ComposizioneColli = 1;
			CoefficienteColli = 1;
			TipoCarico = "P";
			TipoScarico = "P";
			swPrezziIvati = false;
			swScadenze = false;
			swMatricole = false;
			GestioneMatricole = null;
			swLotti = false;
			TipoArticolo = "M";
			PezziPerConfezione = v;
			CoefficienteVendita = v;
			UtfswIGP = false;

            // ListaTraduzioni is the only collection created here. ListaBarcode,
            // ListaDistintaBase, ListaSostitutivi, ListaCategorieScontiArticoli, ListaTaglie,
            // ListaClifor and ListaUm stay null until assigned, so code that enumerates them must
            // check for null first.
            ListaTraduzioni = new ObservableCollection<Traduzioni>();
		}
		
		/// <summary>
		/// Error always returns null, so no whole-object message is reported. All error text comes
		/// from the indexer, per property.
		/// </summary>
		public string Error { get { return null; } }

		/// <summary>
		/// Each call evaluates every rule, whatever column is asked for, and sets IsValid from the
		/// whole object. It returns text only when the failing rule belongs to columnName. Example:
		/// with Codice empty and Descrizione filled, asking for "Descrizione" returns null, yet
		/// IsValid ends up false.
		/// </summary>
		public string this[string columnName]
		{
			get
			{
				// IsValid is reset to true first, so once a user corrects a field, the next
				// indexer call can clear the flag. The getter therefore has a side effect on
				// shared state.
				IsValid = true;
				string obbligatorio = "Campo obbligatorio";
				// geterrore stays null unless a failing check matches columnName. Null is the
				// value IDataErrorInfo treats as "no error".
				string geterrore = null;

				if (string.IsNullOrEmpty(Codice)) { IsValid = false; if (columnName == "Codice") geterrore = obbligatorio; }
				if (string.IsNullOrEmpty(Descrizione)) { IsValid = false; if (columnName == "Descrizione") geterrore = obbligatorio; }

				// The check uses == 0 because IdUnitaMisura cannot be null. Negative ids pass.
				if (IdUnitaMisura == 0) { IsValid = false; if (columnName == "IdUnitaMisura") geterrore = obbligatorio; }
				if (string.IsNullOrEmpty(CodiceIva)) { IsValid = false; if (columnName == "CodiceIva") geterrore = obbligatorio; }

				// Lifted < on nullable decimals is false when either side is null, so the second
				// clause is needed to catch a net weight without a gross weight. Lordo 5, Netto 6:
				// invalid. Lordo null, Netto 2: invalid. Lordo 5, Netto null: valid. Both null:
				// valid. The message appears only under PesoNetto.
				if (PesoLordo < PesoNetto || (PesoLordo == null && PesoNetto != null)) { IsValid = false; if (columnName == "PesoNetto") geterrore = "Peso netto non valido"; }
				return geterrore;
			}
		}

		/// <summary>
		/// Produttore is a plain string with no attribute. Nothing in this class sets it or ties it
		/// to IdProduttore.
		/// </summary>
		private string produttore;
		public string Produttore
		{
			get { return produttore; }
			set { produttore = value; OnPropertyChanged("Produttore"); }
		}

		/// <summary>
		/// The tara backing field is written by the setter but overwritten on every read. A value
		/// assigned to Tara is never returned.
		/// </summary>
		private decimal? tara;
		[Libreria.CifreIntere(4)]
		[Libreria.CifreDecimali(3)]
		public decimal? Tara
		{
			// The getter derives tare as gross minus net. Example: Lordo 10.500 and Netto 8.250
			// give 2.250. With Netto null it returns Lordo itself. With Lordo null and Netto set,
			// subtraction on nullables yields null.
			get
			{
				if (PesoNetto != null) { tara = PesoLordo - PesoNetto; } else { tara = PesoLordo; }
				// A negative result means net exceeds gross, the same case the indexer flags, and
				// it is turned into null. When tara is null, the comparison is false and null is
				// returned unchanged.
				if (tara < 0) { tara = null; }
				return tara;
			}
			set { tara = value;  OnPropertyChanged("Tara"); }
		}
		private int? idnomenclatura;
		public int? IdNomenclatura
		{
			get { return idnomenclatura; }
			set { idnomenclatura = value; OnPropertyChanged("IdNomenclatura"); }
		}

		/// <summary>
		/// Colore holds a Tabelle object, separate from the tcIdColore integer key. This class does
		/// not keep the two in step.
		/// </summary>
		private Tabelle colore;
		public Tabelle Colore
		{
			get { return colore; }
			set { colore = value; OnPropertyChanged("Colore"); }
		}

		private string conaitipomateriale;
		public string ConaiTipoMateriale
		{
			get { return conaitipomateriale; }
			set { conaitipomateriale = value; OnPropertyChanged("ConaiTipoMateriale"); }
		}

		#endregion Campi e Proprietà

		#region Liste
		/// <summary>
		/// ListaBarcode is null after construction. Assigning a new collection raises
		/// "ListaBarcode", but adding or removing items is reported only by the collection's own
		/// change events.
		/// </summary>
		private ObservableCollection<Articolibarcode> listabarcode;
		public ObservableCollection<Articolibarcode> ListaBarcode
		{
			get { return listabarcode; }
			set { listabarcode = value; OnPropertyChanged("ListaBarcode"); }
		}

		private ObservableCollection<DistintaBase> listadistintabase;
		public ObservableCollection<DistintaBase> ListaDistintaBase
		{
			get { return listadistintabase; }
			set { listadistintabase = value; OnPropertyChanged("ListaDistintaBase"); }
		}

		private ObservableCollection<Articolisostitutivi> listasostitutivi;
		public ObservableCollection<Articolisostitutivi> ListaSostitutivi
		{
			get { return listasostitutivi; }
			set { listasostitutivi = value; OnPropertyChanged("ListaSostitutivi"); }
		}

		private ObservableCollection<Articolicategoriasconti> listacategoriescontiarticoli;
		public ObservableCollection<Articolicategoriasconti> ListaCategorieScontiArticoli
		{
			get { return listacategoriescontiarticoli; }
			set { listacategoriescontiarticoli = value; OnPropertyChanged("ListaCategorieScontiArticoli"); }
		}

		private ObservableCollection<Articolitaglie> listataglie;
		public ObservableCollection<Articolitaglie> ListaTaglie
		{
			get { return listataglie; }
			set { listataglie = value; OnPropertyChanged("ListaTaglie"); }
		}
		/// <summary>
		/// ListaClifor follows the same rule: replacing the collection notifies, and edits inside
		/// it do not go through this setter.
		/// </summary>
		private ObservableCollection<Articoliclifor> listaclifor;
		public ObservableCollection<Articoliclifor> ListaClifor
		{
			get { return listaclifor; }
			set { listaclifor = value; OnPropertyChanged("ListaClifor"); }
		}

		private ObservableCollection<Articoliunitamisure> listaum;
		public ObservableCollection<Articoliunitamisure> ListaUm
		{
			get { return listaum; }
			set { listaum = value; OnPropertyChanged("ListaUm"); }
		}

		/// <summary>
		/// ListaTraduzioni starts as an empty collection from the constructor, so it can be
		/// enumerated at once. Replacing it through this setter raises "ListaTraduzioni".
		/// </summary>
		private ObservableCollection<Traduzioni> listatraduzioni;
		public ObservableCollection<Traduzioni> ListaTraduzioni
		{
			get { return listatraduzioni; }
			set { listatraduzioni = value; OnPropertyChanged("ListaTraduzioni"); }
		}
		#endregion
	}
}
