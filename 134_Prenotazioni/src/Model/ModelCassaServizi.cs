/*
 * Holds bindable model objects for the till and its related data: charges with their discounts,
 * till documents with their lines, payments, VAT rows and deposits, services with per-department
 * prices, departments, discounts and supplements, lodging properties, and packages with their
 * charges. Each property setter stores the value in its backing field and then calls
 * OnPropertyChanged with the property's name, so anything bound to the object is told of the
 * change. Setters never validate or compare, so assigning the same value still raises a
 * notification. Objects are linked both by id fields and by object references, and nothing here
 * keeps the two in step.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace Prenotazioni.Model
{
    /// <summary>
    /// A charge of one booking component, worked out from the booking's charges (Prenotazioniaddebiti) for one date; the discounts that reduced it stand in ListaSconti.
    /// </summary>
    public partial class Addebiti : ZENRELORModel
    {
        private int id_;
        /// <summary>
        /// The string passed to OnPropertyChanged is the property name written by hand, in this and
        /// every setter below; a rename must change the string too, or the notification names a
        /// property that no longer exists.
        /// </summary>
        public int Id { get { return id_; } set { id_ = value; OnPropertyChanged("Id"); } }
        private int? idprenotazionicomponenti_;
        /// <summary>
        /// Both links are nullable, so a charge can be tied to a booking component, to a stored
        /// booking charge, to both or to neither; test HasValue before using either.
        /// </summary>
        public int? IdPrenotazioniComponenti { get { return idprenotazionicomponenti_; } set { idprenotazionicomponenti_ = value; OnPropertyChanged("IdPrenotazioniComponenti"); } }
        private int? idprenotazioniaddebiti_;
        public int? IdPrenotazioniAddebiti { get { return idprenotazioniaddebiti_; } set { idprenotazioniaddebiti_ = value; OnPropertyChanged("IdPrenotazioniAddebiti"); } }
        private int idservizi_;
        /// <summary>
        /// IdServizi and IdReparto are plain ints that default to 0 and are set apart from the
        /// Servizio and Reparto objects below; changing an id leaves the matching object untouched
        /// and the reverse, so the caller must keep each pair in agreement.
        /// </summary>
        public int IdServizi { get { return idservizi_; } set { idservizi_ = value; OnPropertyChanged("IdServizi"); } }
        private int idreparto_;
        public int IdReparto { get { return idreparto_; } set { idreparto_ = value; OnPropertyChanged("IdReparto"); } }
        private DateTime? dataaddebito_;
        /// <summary>
        /// DataAddebito may be null, while DataErogazione below cannot be; an unset DataErogazione
        /// holds default(DateTime), 1 January of year 1, rather than null.
        /// </summary>
        public DateTime? DataAddebito { get { return dataaddebito_; } set { dataaddebito_ = value; OnPropertyChanged("DataAddebito"); } }
        private DateTime dataerogazione_;
        public DateTime DataErogazione { get { return dataerogazione_; } set { dataerogazione_ = value; OnPropertyChanged("DataErogazione"); } }
        private DateTime? dataoraregistrazione_;
        /// <summary>
        /// Nullable like DataAddebito; neither it nor Utente is filled in automatically, both hold
        /// whatever the caller assigns.
        /// </summary>
        public DateTime? DataOraRegistrazione { get { return dataoraregistrazione_; } set { dataoraregistrazione_ = value; OnPropertyChanged("DataOraRegistrazione"); } }
        private string utente_;
        public string Utente { get { return utente_; } set { utente_ = value; OnPropertyChanged("Utente"); } }
        private decimal quantita_;
        public decimal Quantita { get { return quantita_; } set { quantita_ = value; OnPropertyChanged("Quantita"); } }
        private decimal valore_;
        /// <summary>
        /// Quantita, Valore and Sconto are independent decimals: no property here computes Valore
        /// from Quantita or subtracts Sconto, so any such total has to be worked out by whoever
        /// fills the object.
        /// </summary>
        public decimal Valore { get { return valore_; } set { valore_ = value; OnPropertyChanged("Valore"); } }
        private decimal sconto_;
        public decimal Sconto { get { return sconto_; } set { sconto_ = value; OnPropertyChanged("Sconto"); } }
        private string addebito_;
        public string Addebito { get { return addebito_; } set { addebito_ = value; OnPropertyChanged("Addebito"); } }
        private decimal? scontoevidenziato_;
        /// <summary>
        /// ScontoEvidenziato is nullable and kept apart from Sconto, so a charge can carry a
        /// discount amount with no highlighted value; null and 0 are different states.
        /// </summary>
        public decimal? ScontoEvidenziato { get { return scontoevidenziato_; } set { scontoevidenziato_ = value; OnPropertyChanged("ScontoEvidenziato"); } }
        private int? idclifor_;
        public int? IdClifor { get { return idclifor_; } set { idclifor_ = value; OnPropertyChanged("IdClifor"); } }
        private bool? swomaggio_;
        /// <summary>
        /// swOmaggio has three states, true, false and null; a test such as swOmaggio == true
        /// treats null as false, while reading swOmaggio.Value throws when it is null.
        /// </summary>
        public bool? swOmaggio { get { return swomaggio_; } set { swomaggio_ = value; OnPropertyChanged("swOmaggio"); } }
        private int numeroospiti_;
        /// <summary>
        /// NumeroOspiti is an int here but a short? on Cassadettaglio, so copying it onto a till
        /// line needs an explicit cast.
        /// </summary>
        public int NumeroOspiti { get { return numeroospiti_; } set { numeroospiti_ = value; OnPropertyChanged("NumeroOspiti"); } }
        private decimal scontoearly_;
        /// <summary>
        /// ScontoEarly is a separate decimal from Sconto; the class never adds the two together.
        /// </summary>
        public decimal ScontoEarly { get { return scontoearly_; } set { scontoearly_ = value; OnPropertyChanged("ScontoEarly"); } }
        private Servizi servizio_;
        public Servizi Servizio { get { return servizio_; } set { servizio_ = value; OnPropertyChanged("Servizio"); } }
        private Reparti reparto_;
        public Reparti Reparto { get { return reparto_; } set { reparto_ = value; OnPropertyChanged("Reparto"); } }
        /// <summary>
        /// ListaSconti is the only collection in this file created up front, so Add works on a new
        /// Addebiti; replacing the whole collection through the setter raises a property change,
        /// whereas adding to it raises only the collection's own change event.
        /// </summary>
        private ObservableCollection<Scontisupplementi> listasconti_ = new ObservableCollection<Scontisupplementi>();
        public ObservableCollection<Scontisupplementi> ListaSconti { get { return listasconti_; } set { listasconti_ = value; OnPropertyChanged("ListaSconti"); } }
    }

    /// <summary>
    /// A till document (receipt, invoice, pre-bill) of a booking, with its lines, payments, VAT rows and deposits.
    /// </summary>
    public partial class Cassa : ZENRELORModel
    {
        private int id_;
        public int Id { get { return id_; } set { id_ = value; OnPropertyChanged("Id"); } }
        private string tipodocumento_;
        /// <summary>
        /// TipoDocumento is a free string; no check here limits it to known kinds of document.
        /// </summary>
        public string TipoDocumento { get { return tipodocumento_; } set { tipodocumento_ = value; OnPropertyChanged("TipoDocumento"); } }
        private System.DateTime datadocumento_;
        public System.DateTime DataDocumento { get { return datadocumento_; } set { datadocumento_ = value; OnPropertyChanged("DataDocumento"); } }
        private int numerodocumento_;
        public int NumeroDocumento { get { return numerodocumento_; } set { numerodocumento_ = value; OnPropertyChanged("NumeroDocumento"); } }
        private byte sezionale_;
        /// <summary>
        /// Sezionale and NumeroCassa are bytes, 0 to 255; a larger int needs a cast, and in an
        /// unchecked context (byte)256 becomes 0 and (byte)300 becomes 44.
        /// </summary>
        public byte Sezionale { get { return sezionale_; } set { sezionale_ = value; OnPropertyChanged("Sezionale"); } }
        private byte numerocassa_;
        public byte NumeroCassa { get { return numerocassa_; } set { numerocassa_ = value; OnPropertyChanged("NumeroCassa"); } }
        private Nullable<int> idanagraficaintestatario_;
        /// <summary>
        /// Nullable&lt;int&gt; is the same type as int?, so IdAnagraficaIntestatario and IdCliente
        /// may be null, unlike IdStrutturaRicettiva, which defaults to 0.
        /// </summary>
        public Nullable<int> IdAnagraficaIntestatario { get { return idanagraficaintestatario_; } set { idanagraficaintestatario_ = value; OnPropertyChanged("IdAnagraficaIntestatario"); } }
        private Nullable<int> idcliente_;
        public Nullable<int> IdCliente { get { return idcliente_; } set { idcliente_ = value; OnPropertyChanged("IdCliente"); } }
        private string numerofiscale_;
        public string NumeroFiscale { get { return numerofiscale_; } set { numerofiscale_ = value; OnPropertyChanged("NumeroFiscale"); } }
        private string tipocalcolo_;
        public string TipoCalcolo { get { return tipocalcolo_; } set { tipocalcolo_ = value; OnPropertyChanged("TipoCalcolo"); } }
        private string utente_;
        public string Utente { get { return utente_; } set { utente_ = value; OnPropertyChanged("Utente"); } }
        private System.DateTime dataregistrazione_;
        /// <summary>
        /// DataRegistrazione is non-nullable like DataDocumento, so both read as 1 January of year
        /// 1 until assigned.
        /// </summary>
        public System.DateTime DataRegistrazione { get { return dataregistrazione_; } set { dataregistrazione_ = value; OnPropertyChanged("DataRegistrazione"); } }
        private Nullable<byte> numerogratuita_;
        public Nullable<byte> NumeroGratuita { get { return numerogratuita_; } set { numerogratuita_ = value; OnPropertyChanged("NumeroGratuita"); } }
        private Nullable<decimal> sconto_;
        public Nullable<decimal> Sconto { get { return sconto_; } set { sconto_ = value; OnPropertyChanged("Sconto"); } }
        private Nullable<decimal> totaledocumento_;
        /// <summary>
        /// TotaleDocumento, TotaleComplessivo and TotaleDaPrenotazione are three separate nullable
        /// totals; setting one never updates another, and none is derived from the lines, payments
        /// or deposits.
        /// </summary>
        public Nullable<decimal> TotaleDocumento { get { return totaledocumento_; } set { totaledocumento_ = value; OnPropertyChanged("TotaleDocumento"); } }
        private string note_;
        public string Note { get { return note_; } set { note_ = value; OnPropertyChanged("Note"); } }
        private Nullable<decimal> tassasoggiorno_;
        public Nullable<decimal> TassaSoggiorno { get { return tassasoggiorno_; } set { tassasoggiorno_ = value; OnPropertyChanged("TassaSoggiorno"); } }
        private int idstrutturaricettiva_;
        public int IdStrutturaRicettiva { get { return idstrutturaricettiva_; } set { idstrutturaricettiva_ = value; OnPropertyChanged("IdStrutturaRicettiva"); } }
        private Nullable<int> idprenotazioni_;
        public Nullable<int> IdPrenotazioni { get { return idprenotazioni_; } set { idprenotazioni_ = value; OnPropertyChanged("IdPrenotazioni"); } }
        private Nullable<decimal> acconto_;
        /// <summary>
        /// Acconto and CaparraDeposito are nullable amounts on the header, apart from the deposit
        /// rows held in ListaAcconti; nothing here sums those rows into them.
        /// </summary>
        public Nullable<decimal> Acconto { get { return acconto_; } set { acconto_ = value; OnPropertyChanged("Acconto"); } }
        private Nullable<decimal> caparradeposito_;
        public Nullable<decimal> CaparraDeposito { get { return caparradeposito_; } set { caparradeposito_ = value; OnPropertyChanged("CaparraDeposito"); } }
        private Nullable<decimal> totalecomplessivo_;
        public Nullable<decimal> TotaleComplessivo { get { return totalecomplessivo_; } set { totalecomplessivo_ = value; OnPropertyChanged("TotaleComplessivo"); } }
        private string addebito_;
        public string Addebito { get { return addebito_; } set { addebito_ = value; OnPropertyChanged("Addebito"); } }
        private Nullable<decimal> importobonus_;
        /// <summary>
        /// ImportoBonus and CodiceBonus are unrelated as far as this class goes; either can be set
        /// without the other.
        /// </summary>
        public Nullable<decimal> ImportoBonus { get { return importobonus_; } set { importobonus_ = value; OnPropertyChanged("ImportoBonus"); } }
        private string matricolaregcassa_;
        public string MatricolaRegCassa { get { return matricolaregcassa_; } set { matricolaregcassa_ = value; OnPropertyChanged("MatricolaRegCassa"); } }
        private Nullable<int> numerochiusuraregcassa_;
        /// <summary>
        /// NumeroChiusuraRegCassa and NumeroScontrino are nullable ints, so a document can lack
        /// both; MatricolaRegCassa is a separate string.
        /// </summary>
        public Nullable<int> NumeroChiusuraRegCassa { get { return numerochiusuraregcassa_; } set { numerochiusuraregcassa_ = value; OnPropertyChanged("NumeroChiusuraRegCassa"); } }
        private Nullable<int> numeroscontrino_;
        public Nullable<int> NumeroScontrino { get { return numeroscontrino_; } set { numeroscontrino_ = value; OnPropertyChanged("NumeroScontrino"); } }
        private GestioneAnagrafica.Model.Anagrafica intestatario_;
        /// <summary>
        /// Intestatario is an object from GestioneAnagrafica.Model kept beside
        /// IdAnagraficaIntestatario; the setter does not copy its id, so the two can disagree.
        /// </summary>
        public GestioneAnagrafica.Model.Anagrafica Intestatario { get { return intestatario_; } set { intestatario_ = value; OnPropertyChanged("Intestatario"); } }
        private string codicebonus_;
        public string CodiceBonus { get { return codicebonus_; } set { codicebonus_ = value; OnPropertyChanged("CodiceBonus"); } }
        private decimal? totaledaprenotazione_;
        public decimal? TotaleDaPrenotazione { get { return totaledaprenotazione_; } set { totaledaprenotazione_ = value; OnPropertyChanged("TotaleDaPrenotazione"); } }
        private bool swpdf_;
        /// <summary>
        /// swPdf is a plain bool and starts false.
        /// </summary>
        public bool swPdf { get { return swpdf_; } set { swpdf_ = value; OnPropertyChanged("swPdf"); } }
        private ObservableCollection<Cassadettaglio> listadettaglio_;
        /// <summary>
        /// ListaDettaglio, ListaIncassi, ListaIva and ListaAcconti all start null, so calling Add
        /// on any of them before a collection is assigned throws a NullReferenceException.
        /// </summary>
        public ObservableCollection<Cassadettaglio> ListaDettaglio { get { return listadettaglio_; } set { listadettaglio_ = value; OnPropertyChanged("ListaDettaglio"); } }
        private ObservableCollection<Cassaincassi> listaincassi_;
        public ObservableCollection<Cassaincassi> ListaIncassi { get { return listaincassi_; } set { listaincassi_ = value; OnPropertyChanged("ListaIncassi"); } }
        private ObservableCollection<Cassaiva> listaiva_;
        public ObservableCollection<Cassaiva> ListaIva { get { return listaiva_; } set { listaiva_ = value; OnPropertyChanged("ListaIva"); } }
        private ObservableCollection<Cassaacconti> listaacconti_;
        public ObservableCollection<Cassaacconti> ListaAcconti { get { return listaacconti_; } set { listaacconti_ = value; OnPropertyChanged("ListaAcconti"); } }
    }

    /// <summary>
    /// A line of a till document.
    /// </summary>
    public partial class Cassadettaglio : ZENRELORModel
    {
        private int id_;
        public int Id { get { return id_; } set { id_ = value; OnPropertyChanged("Id"); } }
        private int idcassa_;
        /// <summary>
        /// IdCassa holds the Id of the owning Cassa; the line keeps no reference to that object.
        /// </summary>
        public int IdCassa { get { return idcassa_; } set { idcassa_ = value; OnPropertyChanged("IdCassa"); } }
        private string tipo_;
        /// <summary>
        /// Tipo is a free string; nothing here checks its value.
        /// </summary>
        public string Tipo { get { return tipo_; } set { tipo_ = value; OnPropertyChanged("Tipo"); } }
        private string descrizione_;
        public string Descrizione { get { return descrizione_; } set { descrizione_ = value; OnPropertyChanged("Descrizione"); } }
        private Nullable<int> idservizi_;
        public Nullable<int> IdServizi { get { return idservizi_; } set { idservizi_ = value; OnPropertyChanged("IdServizi"); } }
        private Nullable<int> idreparto_;
        public Nullable<int> IdReparto { get { return idreparto_; } set { idreparto_ = value; OnPropertyChanged("IdReparto"); } }
        private Nullable<int> idcassaacconti_;
        /// <summary>
        /// IdCassaAcconti, when set, points at a Cassaacconti row by its Id; null means the line is
        /// not tied to a deposit.
        /// </summary>
        public Nullable<int> IdCassaAcconti { get { return idcassaacconti_; } set { idcassaacconti_ = value; OnPropertyChanged("IdCassaAcconti"); } }
        private Nullable<decimal> quantita_;
        public Nullable<decimal> Quantita { get { return quantita_; } set { quantita_ = value; OnPropertyChanged("Quantita"); } }
        private Nullable<decimal> valoreunitario_;
        /// <summary>
        /// Quantita, ValoreUnitario and Valore are all nullable and set apart; Valore is not
        /// computed as Quantita times ValoreUnitario, so values 2 and 10 can sit beside any Valore,
        /// including null.
        /// </summary>
        public Nullable<decimal> ValoreUnitario { get { return valoreunitario_; } set { valoreunitario_ = value; OnPropertyChanged("ValoreUnitario"); } }
        private Nullable<decimal> valore_;
        public Nullable<decimal> Valore { get { return valore_; } set { valore_ = value; OnPropertyChanged("Valore"); } }
        private string codiceiva_;
        public string CodiceIva { get { return codiceiva_; } set { codiceiva_ = value; OnPropertyChanged("CodiceIva"); } }
        private Nullable<short> numeroospiti_;
        /// <summary>
        /// NumeroOspiti is a short?, ranging from -32768 to 32767 or null, where Addebiti uses int.
        /// </summary>
        public Nullable<short> NumeroOspiti { get { return numeroospiti_; } set { numeroospiti_ = value; OnPropertyChanged("NumeroOspiti"); } }
    }

    /// <summary>
    /// A payment of a till document.
    /// </summary>
    public partial class Cassaincassi : ZENRELORModel
    {
        private int id_;
        public int Id { get { return id_; } set { id_ = value; OnPropertyChanged("Id"); } }
        private int idcassa_;
        public int IdCassa { get { return idcassa_; } set { idcassa_ = value; OnPropertyChanged("IdCassa"); } }
        private int idtipoincasso_;
        /// <summary>
        /// IdTipoIncasso and the TipoIncasso object below are set independently; changing one does
        /// not reload or update the other.
        /// </summary>
        public int IdTipoIncasso { get { return idtipoincasso_; } set { idtipoincasso_ = value; OnPropertyChanged("IdTipoIncasso"); } }
        private decimal valore_;
        /// <summary>
        /// Valore is a non-nullable decimal, so an unassigned payment reads as 0.
        /// </summary>
        public decimal Valore { get { return valore_; } set { valore_ = value; OnPropertyChanged("Valore"); } }
        private Tipiincassi tipoincasso_;
        public Tipiincassi TipoIncasso { get { return tipoincasso_; } set { tipoincasso_ = value; OnPropertyChanged("TipoIncasso"); } }
    }

    /// <summary>
    /// A VAT row of a till document.
    /// </summary>
    public partial class Cassaiva : ZENRELORModel
    {
        private int id_;
        public int Id { get { return id_; } set { id_ = value; OnPropertyChanged("Id"); } }
        private int idcassa_;
        public int IdCassa { get { return idcassa_; } set { idcassa_ = value; OnPropertyChanged("IdCassa"); } }
        private string codiceiva_;
        public string CodiceIva { get { return codiceiva_; } set { codiceiva_ = value; OnPropertyChanged("CodiceIva"); } }
        private decimal imponibile_;
        /// <summary>
        /// Imponibile is always present and defaults to 0, while Imposta is nullable, so a VAT row
        /// can have a taxable amount with no tax filled in; the class does not work out Imposta
        /// from CodiceIva.
        /// </summary>
        public decimal Imponibile { get { return imponibile_; } set { imponibile_ = value; OnPropertyChanged("Imponibile"); } }
        private Nullable<decimal> imposta_;
        public Nullable<decimal> Imposta { get { return imposta_; } set { imposta_ = value; OnPropertyChanged("Imposta"); } }
    }

    /// <summary>
    /// A deposit a till document takes into account.
    /// </summary>
    public partial class Cassaacconti : ZENRELORModel
    {
        private int id_;
        public int Id { get { return id_; } set { id_ = value; OnPropertyChanged("Id"); } }
        private int idcassa_;
        /// <summary>
        /// IdCassa and the CassaAcconto reference below are set apart and may name different
        /// documents; the class checks neither against the other.
        /// </summary>
        public int IdCassa { get { return idcassa_; } set { idcassa_ = value; OnPropertyChanged("IdCassa"); } }
        private Nullable<int> idprenotazione_;
        public Nullable<int> IdPrenotazione { get { return idprenotazione_; } set { idprenotazione_ = value; OnPropertyChanged("IdPrenotazione"); } }
        private decimal importo_;
        public decimal Importo { get { return importo_; } set { importo_ = value; OnPropertyChanged("Importo"); } }
        private Nullable<int> idprenotazionicomponenti_;
        /// <summary>
        /// IdPrenotazione, IdPrenotazioniComponenti and IdPrenotazioneDettaglio are all nullable,
        /// so a deposit row can carry any mix of the three links, including none.
        /// </summary>
        public Nullable<int> IdPrenotazioniComponenti { get { return idprenotazionicomponenti_; } set { idprenotazionicomponenti_ = value; OnPropertyChanged("IdPrenotazioniComponenti"); } }
        private Nullable<int> idprenotazionedettaglio_;
        public Nullable<int> IdPrenotazioneDettaglio { get { return idprenotazionedettaglio_; } set { idprenotazionedettaglio_ = value; OnPropertyChanged("IdPrenotazioneDettaglio"); } }
        private Cassa cassaacconto_;
        /// <summary>
        /// Since Cassa holds Cassaacconti in ListaAcconti and each Cassaacconti can hold a Cassa, a
        /// graph of these objects can loop back on itself; code that walks it fully must stop at
        /// objects it has already visited.
        /// </summary>
        public Cassa CassaAcconto { get { return cassaacconto_; } set { cassaacconto_ = value; OnPropertyChanged("CassaAcconto"); } }
    }

    /// <summary>
    /// A hotel service (an article with htlTipoServizio), with its departments and prices.
    /// </summary>
    public partial class Servizi : ZENRELORModel
    {
        private int id_;
        public int Id { get { return id_; } set { id_ = value; OnPropertyChanged("Id"); } }
        private string codice_;
        /// <summary>
        /// Codice and Descrizione are free strings with no uniqueness enforced here.
        /// </summary>
        public string Codice { get { return codice_; } set { codice_ = value; OnPropertyChanged("Codice"); } }
        private string descrizione_;
        public string Descrizione { get { return descrizione_; } set { descrizione_ = value; OnPropertyChanged("Descrizione"); } }
        private string codiceiva_;
        /// <summary>
        /// CodiceIva is a string, the same type as CodiceIva on Cassadettaglio and Cassaiva, so
        /// values can be copied across without conversion.
        /// </summary>
        public string CodiceIva { get { return codiceiva_; } set { codiceiva_ = value; OnPropertyChanged("CodiceIva"); } }
        private bool? swcodiceivaservizialberghieri_;
        /// <summary>
        /// The flags here are bool?, so null is a third state beside true and false; compare with
        /// == true rather than reading .Value.
        /// </summary>
        public bool? swCodiceIvaServiziAlberghieri { get { return swcodiceivaservizialberghieri_; } set { swcodiceivaservizialberghieri_ = value; OnPropertyChanged("swCodiceIvaServiziAlberghieri"); } }
        private string htltiposervizio_;
        public string htlTipoServizio { get { return htltiposervizio_; } set { htltiposervizio_ = value; OnPropertyChanged("htlTipoServizio"); } }
        private bool? htlswaddebitopersona_;
        public bool? htlswAddebitoPersona { get { return htlswaddebitopersona_; } set { htlswaddebitopersona_ = value; OnPropertyChanged("htlswAddebitoPersona"); } }
        private byte? htlperiodicita_;
        /// <summary>
        /// htlPeriodicita is a byte? while Pacchettiaddebiti.Periodicita is an int?; byte converts
        /// to int implicitly, but the other direction needs a cast that wraps above 255 in an
        /// unchecked context.
        /// </summary>
        public byte? htlPeriodicita { get { return htlperiodicita_; } set { htlperiodicita_ = value; OnPropertyChanged("htlPeriodicita"); } }
        private DateTime? datafineutilizzo_;
        /// <summary>
        /// DataFineUtilizzo is nullable; nothing in this class compares it with the current date or
        /// hides the service once it passes.
        /// </summary>
        public DateTime? DataFineUtilizzo { get { return datafineutilizzo_; } set { datafineutilizzo_ = value; OnPropertyChanged("DataFineUtilizzo"); } }
        private ObservableCollection<Servizireparti> reparti_;
        /// <summary>
        /// Despite its name, Reparti holds Servizireparti rows, each pairing this service with a
        /// department and its prices, not Reparti objects; it starts null.
        /// </summary>
        public ObservableCollection<Servizireparti> Reparti { get { return reparti_; } set { reparti_ = value; OnPropertyChanged("Reparti"); } }
    }

    /// <summary>
    /// A department a service is sold in, with its prices.
    /// </summary>
    public partial class Servizireparti : ZENRELORModel
    {
        private int id_;
        public int Id { get { return id_; } set { id_ = value; OnPropertyChanged("Id"); } }
        private int idreparto_;
        public int IdReparto { get { return idreparto_; } set { idreparto_ = value; OnPropertyChanged("IdReparto"); } }
        private int idstrutturaricettiva_;
        /// <summary>
        /// IdReparto, IdStrutturaRicettiva and IdServizio are plain ints, so a row ties one service
        /// to one department in one lodging property; an unset id reads as 0, never null.
        /// </summary>
        public int IdStrutturaRicettiva { get { return idstrutturaricettiva_; } set { idstrutturaricettiva_ = value; OnPropertyChanged("IdStrutturaRicettiva"); } }
        private int idservizio_;
        public int IdServizio { get { return idservizio_; } set { idservizio_ = value; OnPropertyChanged("IdServizio"); } }
        private decimal? prezzo_;
        /// <summary>
        /// Prezzo through Prezzo4 are five independent nullable prices; nothing here picks one of
        /// them or falls back from a null one to another.
        /// </summary>
        public decimal? Prezzo { get { return prezzo_; } set { prezzo_ = value; OnPropertyChanged("Prezzo"); } }
        private decimal? prezzo1_;
        public decimal? Prezzo1 { get { return prezzo1_; } set { prezzo1_ = value; OnPropertyChanged("Prezzo1"); } }
        private decimal? prezzo2_;
        public decimal? Prezzo2 { get { return prezzo2_; } set { prezzo2_ = value; OnPropertyChanged("Prezzo2"); } }
        private decimal? prezzo3_;
        public decimal? Prezzo3 { get { return prezzo3_; } set { prezzo3_ = value; OnPropertyChanged("Prezzo3"); } }
        private decimal? prezzo4_;
        public decimal? Prezzo4 { get { return prezzo4_; } set { prezzo4_ = value; OnPropertyChanged("Prezzo4"); } }
    }

    /// <summary>
    /// A department (production type 1 lodging, 4 bar...).
    /// </summary>
    public partial class Reparti : ZENRELORModel
    {
        private int id_;
        public int Id { get { return id_; } set { id_ = value; OnPropertyChanged("Id"); } }
        private string descrizione_;
        public string Descrizione { get { return descrizione_; } set { descrizione_ = value; OnPropertyChanged("Descrizione"); } }
        private byte tipoproduzione_;
        /// <summary>
        /// TipoProduzione is a byte code; the class does not restrict it to the values named in the
        /// summary.
        /// </summary>
        public byte TipoProduzione { get { return tipoproduzione_; } set { tipoproduzione_ = value; OnPropertyChanged("TipoProduzione"); } }
        private bool? swricavomediosoggiorno_;
        /// <summary>
        /// swRicavoMedioSoggiorno is a bool?, so null is a state of its own apart from false.
        /// </summary>
        public bool? swRicavoMedioSoggiorno { get { return swricavomediosoggiorno_; } set { swricavomediosoggiorno_ = value; OnPropertyChanged("swRicavoMedioSoggiorno"); } }
        private bool isselected_;
        /// <summary>
        /// IsSelected keeps selection state on the object itself, so a choice made on one Reparti
        /// instance shows wherever that same instance is used.
        /// </summary>
        public bool IsSelected { get { return isselected_; } set { isselected_ = value; OnPropertyChanged("IsSelected"); } }
    }

    /// <summary>
    /// A discount or supplement; ValoreAddebito sums what it took off one charge.
    /// </summary>
    public partial class Scontisupplementi : ZENRELORModel
    {
        private int id_;
        public int Id { get { return id_; } set { id_ = value; OnPropertyChanged("Id"); } }
        private string codice_;
        public string Codice { get { return codice_; } set { codice_ = value; OnPropertyChanged("Codice"); } }
        private string descrizione_;
        public string Descrizione { get { return descrizione_; } set { descrizione_ = value; OnPropertyChanged("Descrizione"); } }
        private string tipo_;
        /// <summary>
        /// Tipo is a free string; nothing here fixes which values mean a discount and which a
        /// supplement.
        /// </summary>
        public string Tipo { get { return tipo_; } set { tipo_ = value; OnPropertyChanged("Tipo"); } }
        private int idreparto_;
        /// <summary>
        /// IdReparto is a non-nullable int, so each discount or supplement carries exactly one
        /// department id, 0 when unset.
        /// </summary>
        public int IdReparto { get { return idreparto_; } set { idreparto_ = value; OnPropertyChanged("IdReparto"); } }
        private bool? swearly_;
        public bool? swEarly { get { return swearly_; } set { swearly_ = value; OnPropertyChanged("swEarly"); } }
        private decimal? valore_;
        /// <summary>
        /// Valore is nullable and separate from ValoreAddebito below, which is a plain decimal
        /// starting at 0; setting one never changes the other.
        /// </summary>
        public decimal? Valore { get { return valore_; } set { valore_ = value; OnPropertyChanged("Valore"); } }
        private byte? ospite_;
        /// <summary>
        /// Ospite is a byte?, 0 to 255 or null.
        /// </summary>
        public byte? Ospite { get { return ospite_; } set { ospite_ = value; OnPropertyChanged("Ospite"); } }
        private bool? swevidenzaprezzi_;
        public bool? swEvidenzaPrezzi { get { return swevidenzaprezzi_; } set { swevidenzaprezzi_ = value; OnPropertyChanged("swEvidenzaPrezzi"); } }
        private bool? swsolofood_;
        /// <summary>
        /// swEvidenzaPrezzi, swSoloFood and swEarly are bool?, each with a null state distinct from
        /// false.
        /// </summary>
        public bool? swSoloFood { get { return swsolofood_; } set { swsolofood_ = value; OnPropertyChanged("swSoloFood"); } }
        private decimal valoreaddebito_;
        public decimal ValoreAddebito { get { return valoreaddebito_; } set { valoreaddebito_ = value; OnPropertyChanged("ValoreAddebito"); } }
    }

    /// <summary>
    /// A lodging property, with the codes of its company and activity.
    /// </summary>
    public partial class Strutturericettive : ZENRELORModel
    {
        private int? id_;
        /// <summary>
        /// Unlike every other class here, Id is an int?, so an instance can exist without an id;
        /// check HasValue before using it as a key.
        /// </summary>
        public int? Id { get { return id_; } set { id_ = value; OnPropertyChanged("Id"); } }
        private string descrizione_;
        public string Descrizione { get { return descrizione_; } set { descrizione_ = value; OnPropertyChanged("Descrizione"); } }
        private short codiceazienda_;
        /// <summary>
        /// CodiceAzienda and CodiceAttivita are non-nullable numbers, while IdAzienda and
        /// IdAttivita below are nullable and of other widths (short? and int?); the class does not
        /// derive either pair from the other.
        /// </summary>
        public short CodiceAzienda { get { return codiceazienda_; } set { codiceazienda_ = value; OnPropertyChanged("CodiceAzienda"); } }
        private byte codiceattivita_;
        public byte CodiceAttivita { get { return codiceattivita_; } set { codiceattivita_ = value; OnPropertyChanged("CodiceAttivita"); } }
        private short? idazienda_;
        public short? IdAzienda { get { return idazienda_; } set { idazienda_ = value; OnPropertyChanged("IdAzienda"); } }
        private int? idattivita_;
        public int? IdAttivita { get { return idattivita_; } set { idattivita_ = value; OnPropertyChanged("IdAttivita"); } }
        private string codiceivatassasoggiorno_;
        /// <summary>
        /// CodiceIvaTassaSoggiorno is a string like the other VAT codes in this file.
        /// </summary>
        public string CodiceIvaTassaSoggiorno { get { return codiceivatassasoggiorno_; } set { codiceivatassasoggiorno_ = value; OnPropertyChanged("CodiceIvaTassaSoggiorno"); } }
        private string? tipostampacorrispettivi_;
        /// <summary>
        /// TipoStampaCorrispettivi is the only string in this file declared as string?, marking
        /// null as an expected value for it.
        /// </summary>
        public string? TipoStampaCorrispettivi { get { return tipostampacorrispettivi_; } set { tipostampacorrispettivi_ = value; OnPropertyChanged("TipoStampaCorrispettivi"); } }
    }

    /// <summary>
    /// A package of charges that a booking can take at once.
    /// </summary>
    public partial class Pacchetti : ZENRELORModel
    {
        private int id_;
        public int Id { get { return id_; } set { id_ = value; OnPropertyChanged("Id"); } }
        private short idaziende_;
        /// <summary>
        /// IdAziende is a short, the same width as IdAzienda on Strutturericettive, so the two can
        /// be compared without a cast once that value is known not to be null.
        /// </summary>
        public short IdAziende { get { return idaziende_; } set { idaziende_ = value; OnPropertyChanged("IdAziende"); } }
        private string descrizione_;
        public string Descrizione { get { return descrizione_; } set { descrizione_ = value; OnPropertyChanged("Descrizione"); } }
        private ObservableCollection<Pacchettiaddebiti> listaaddebiti_;
        /// <summary>
        /// ListaAddebiti starts null, so it must be assigned before charges are added to it.
        /// </summary>
        public ObservableCollection<Pacchettiaddebiti> ListaAddebiti { get { return listaaddebiti_; } set { listaaddebiti_ = value; OnPropertyChanged("ListaAddebiti"); } }
    }

    /// <summary>
    /// A charge of a package.
    /// </summary>
    public partial class Pacchettiaddebiti : ZENRELORModel
    {
        private int id_;
        public int Id { get { return id_; } set { id_ = value; OnPropertyChanged("Id"); } }
        private int idpacchetti_;
        /// <summary>
        /// IdPacchetti holds the owning package's Id; the charge keeps no reference back to the
        /// Pacchetti object.
        /// </summary>
        public int IdPacchetti { get { return idpacchetti_; } set { idpacchetti_ = value; OnPropertyChanged("IdPacchetti"); } }
        private int idservizio_;
        public int IdServizio { get { return idservizio_; } set { idservizio_ = value; OnPropertyChanged("IdServizio"); } }
        private int idreparto_;
        public int IdReparto { get { return idreparto_; } set { idreparto_ = value; OnPropertyChanged("IdReparto"); } }
        private int giorno_;
        /// <summary>
        /// Giorno is a plain int and always has a value, while Durata and Periodicita are nullable,
        /// so a package charge can have a day with no length and no repeat set.
        /// </summary>
        public int Giorno { get { return giorno_; } set { giorno_ = value; OnPropertyChanged("Giorno"); } }
        private int? durata_;
        public int? Durata { get { return durata_; } set { durata_ = value; OnPropertyChanged("Durata"); } }
        private int? periodicita_;
        public int? Periodicita { get { return periodicita_; } set { periodicita_ = value; OnPropertyChanged("Periodicita"); } }
        private decimal quantita_;
        /// <summary>
        /// Quantita is a non-nullable decimal defaulting to 0, whereas Valore below is nullable;
        /// for Valore, null and 0 are distinct values.
        /// </summary>
        public decimal Quantita { get { return quantita_; } set { quantita_ = value; OnPropertyChanged("Quantita"); } }
        private string tipoaddebito_;
        public string TipoAddebito { get { return tipoaddebito_; } set { tipoaddebito_ = value; OnPropertyChanged("TipoAddebito"); } }
        private string addebito_;
        /// <summary>
        /// TipoAddebito and Addebito are free strings; the class checks neither.
        /// </summary>
        public string Addebito { get { return addebito_; } set { addebito_ = value; OnPropertyChanged("Addebito"); } }
        private decimal? valore_;
        public decimal? Valore { get { return valore_; } set { valore_ = value; OnPropertyChanged("Valore"); } }
        private Servizi servizio_;
        /// <summary>
        /// Servizio and Reparto are set apart from IdServizio and IdReparto, as in Addebiti, so
        /// each pair must be kept in agreement by the caller.
        /// </summary>
        public Servizi Servizio { get { return servizio_; } set { servizio_ = value; OnPropertyChanged("Servizio"); } }
        private Reparti reparto_;
        public Reparti Reparto { get { return reparto_; } set { reparto_ = value; OnPropertyChanged("Reparto"); } }
    }

    /// <summary>
    /// The departments offered in a picker.
    /// </summary>
    public class ObservableRepartiList : ObservableCollection<Reparti>
    {
    }
}
