/*
 * Holds one warehouse document type as a flat record. Each value lives in a private field behind a
 * property whose setter stores the value and then calls the inherited OnPropertyChanged with that
 * property's own name, so bound views refresh on every assignment. Length and digit limits are
 * declared as Libreria attributes on the properties, and the setters do not check them. The
 * IDataErrorInfo indexer recomputes IsValid over the four required text fields on each lookup and
 * returns a message only for the column that was asked about. The constructor fills its defaults
 * through the same setters, so notifications already fire during construction.
 */
using Libreria;
using System.ComponentModel;
using System.Diagnostics.Metrics;

namespace DocumentiMagazzino.Model
{
    /// <summary>
    /// Data record for a warehouse document type. It is bound to the UI through ZENRELORModel's change
    /// notification, and IDataErrorInfo validates it per column. Only Codice, Descrizione,
    /// TipoRichiesta and TipoDocumento are checked as required; every other field may stay null.
    /// </summary>
    public class Documentimagazzino : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Id is a plain int, not a nullable one, so a freshly built record reports 0 until a value
        /// is assigned. Most other numeric fields here can hold null instead.
        /// </summary>
        int id;
        public   int Id
        {
            get { return id; }
            // The string passed to OnPropertyChanged must match the property name exactly, or a
            // view bound to Id never hears about the change. The setter does not compare the old
            // and new values, so assigning the same id again still raises a notification.
            set { id = value; OnPropertyChanged("Id"); }
        }
        string codice;
        /// <summary>
        /// LunghezzaMax sits on the property below, not on the field. Bridator limit of 10 has to agree
        /// with any default or imported code that is assigned.
        /// </summary>
        [LunghezzaMax(10)]

        public string Codice
        {
            get { return codice; }
            // The setter only stores the value and notifies. IsValid is not touched here; it
            // changes only when the indexer is next read, for example when a binding re-queries
            // the Codice column after this notification.
            set { codice = value; OnPropertyChanged("Codice"); }
        }
        /// <summary>
        /// Descrizione is the second of the four fields the indexer treats as required. An empty
        /// string fails that check just as null does.
        /// </summary>
        string descrizione;
        [LunghezzaMax(50)]

        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        /// <summary>
        /// TipoRichiesta is required, but the constructor assigns "D". On a new record it is
        /// therefore the only required field that already passes validation.
        /// </summary>
        string tiporichiesta;
        [LunghezzaMax(1)]

        public string TipoRichiesta
        {
            get { return tiporichiesta; }
            set { tiporichiesta = value; OnPropertyChanged("TipoRichiesta"); }
        }
        /// <summary>
        /// TipoDocumento is required and has no constructor default, so a new record reports it as
        /// missing until it is filled.
        /// </summary>
        string tipodocumento;
        [LunghezzaMax(4)]

        public string TipoDocumento
        {
            get { return tipodocumento; }
            set { tipodocumento = value; OnPropertyChanged("TipoDocumento"); }
        }
        /// <summary>
        /// The constructor assigns null here explicitly. That leaves the value unchanged but still
        /// sends a change notification for GiornaleMagazzino.
        /// </summary>
        string giornalemagazzino;
        [LunghezzaMax(1)]

        public string GiornaleMagazzino
        {
            get { return giornalemagazzino; }
            set { giornalemagazzino = value; OnPropertyChanged("GiornaleMagazzino"); }
        }
        /// <summary>
        /// This is a nullable int with no limit attribute, so null can mean "not set" as distinct
        /// from 0. The indexer never checks it.
        /// </summary>
        int? numeratorealternativo;

        public int? NumeratoreAlternativo
        {
            get { return numeratorealternativo; }
            set { numeratorealternativo = value; OnPropertyChanged("NumeratoreAlternativo"); }
        }
        string suffisso;
        [LunghezzaMax(10)]

        public string Suffisso
        {
            get { return suffisso; }
            set { suffisso = value; OnPropertyChanged("Suffisso"); }
        }
        /// <summary>
        /// DocumentoCollegato stores only a number. Nothing in this class resolves or checks the
        /// record that the number points to.
        /// </summary>
        int? documentocollegato;

        public int? DocumentoCollegato
        {
            get { return documentocollegato; }
            set { documentocollegato = value; OnPropertyChanged("DocumentoCollegato"); }
        }
        /// <summary>
        /// From here to CostoUltimoValore the fields are one-character strings, mostly in quantity
        /// and value pairs. None of them gets a constructor default, so all start as null, and the
        /// indexer checks none of them.
        /// </summary>
        string inizialequantita;
        [LunghezzaMax(1)]

        public string InizialeQuantita
        {
            get { return inizialequantita; }
            set { inizialequantita = value; OnPropertyChanged("InizialeQuantita"); }
        }
        string inizialevalore;
        [LunghezzaMax(1)]

        public string InizialeValore
        {
            get { return inizialevalore; }
            set { inizialevalore = value; OnPropertyChanged("InizialeValore"); }
        }
        string carichiquantita;
        [LunghezzaMax(1)]

        public string CarichiQuantita
        {
            get { return carichiquantita; }
            set { carichiquantita = value; OnPropertyChanged("CarichiQuantita"); }
        }
        string carichivalore;
        [LunghezzaMax(1)]

        public string CarichiValore
        {
            get { return carichivalore; }
            set { carichivalore = value; OnPropertyChanged("CarichiValore"); }
        }
        string scarichiquantita;
        [LunghezzaMax(1)]

        public string ScarichiQuantita
        {
            get { return scarichiquantita; }
            set { scarichiquantita = value; OnPropertyChanged("ScarichiQuantita"); }
        }
        string scarichivalore;
        [LunghezzaMax(1)]

        public string ScarichiValore
        {
            get { return scarichivalore; }
            set { scarichivalore = value; OnPropertyChanged("ScarichiValore"); }
        }
        string rientriquantita;
        [LunghezzaMax(1)]

        public string RientriQuantita
        {
            get { return rientriquantita; }
            set { rientriquantita = value; OnPropertyChanged("RientriQuantita"); }
        }
        string rientrivalore;
        [LunghezzaMax(1)]

        public string RientriValore
        {
            get { return rientrivalore; }
            set { rientrivalore = value; OnPropertyChanged("RientriValore"); }
        }
        string resifornitoriquantita;
        [LunghezzaMax(1)]

        public string ResiFornitoriQuantita
        {
            get { return resifornitoriquantita; }
            set { resifornitoriquantita = value; OnPropertyChanged("ResiFornitoriQuantita"); }
        }
        string resifornitorivalore;
        [LunghezzaMax(1)]

        public string ResiFornitoriValore
        {
            get { return resifornitorivalore; }
            set { resifornitorivalore = value; OnPropertyChanged("ResiFornitoriValore"); }
        }
        string resiclientiquantita;
        [LunghezzaMax(1)]

        public string ResiClientiQuantita
        {
            get { return resiclientiquantita; }
            set { resiclientiquantita = value; OnPropertyChanged("ResiClientiQuantita"); }
        }
        string resiclientivalore;
        [LunghezzaMax(1)]

        public string ResiClientiValore
        {
            get { return resiclientivalore; }
            set { resiclientivalore = value; OnPropertyChanged("ResiClientiValore"); }
        }
        string carichiinterniquantita;
        [LunghezzaMax(1)]

        public string CarichiInterniQuantita
        {
            get { return carichiinterniquantita; }
            set { carichiinterniquantita = value; OnPropertyChanged("CarichiInterniQuantita"); }
        }
        string carichiinternivalore;
        [LunghezzaMax(1)]

        public string CarichiInterniValore
        {
            get { return carichiinternivalore; }
            set { carichiinternivalore = value; OnPropertyChanged("CarichiInterniValore"); }
        }
        string scarichiinterniquantita;
        [LunghezzaMax(1)]

        public string ScarichiInterniQuantita
        {
            get { return scarichiinterniquantita; }
            set { scarichiinterniquantita = value; OnPropertyChanged("ScarichiInterniQuantita"); }
        }
        string scarichiinternivalore;
        [LunghezzaMax(1)]

        public string ScarichiInterniValore
        {
            get { return scarichiinternivalore; }
            set { scarichiinternivalore = value; OnPropertyChanged("ScarichiInterniValore"); }
        }
        string carichipassaggiquantita;
        [LunghezzaMax(1)]

        public string CarichiPassaggiQuantita
        {
            get { return carichipassaggiquantita; }
            set { carichipassaggiquantita = value; OnPropertyChanged("CarichiPassaggiQuantita"); }
        }
        string carichipassaggivalore;
        [LunghezzaMax(1)]

        public string CarichiPassaggiValore
        {
            get { return carichipassaggivalore; }
            set { carichipassaggivalore = value; OnPropertyChanged("CarichiPassaggiValore"); }
        }
        string scarichipassaggiquantita;
        [LunghezzaMax(1)]

        public string ScarichiPassaggiQuantita
        {
            get { return scarichipassaggiquantita; }
            set { scarichipassaggiquantita = value; OnPropertyChanged("ScarichiPassaggiQuantita"); }
        }
        string scarichipassaggivalore;
        [LunghezzaMax(1)]

        public string ScarichiPassaggiValore
        {
            get { return scarichipassaggivalore; }
            set { scarichipassaggivalore = value; OnPropertyChanged("ScarichiPassaggiValore"); }
        }
        /// <summary>
        /// EsistenzaQuantita and the two fields after it have no matching value field.
        /// CostoUltimoValore, in turn, has no matching quantity field.
        /// </summary>
        string esistenzaquantita;
        [LunghezzaMax(1)]

        public string EsistenzaQuantita
        {
            get { return esistenzaquantita; }
            set { esistenzaquantita = value; OnPropertyChanged("EsistenzaQuantita"); }
        }
        string ordinifornitorequantita;
        [LunghezzaMax(1)]

        public string OrdiniFornitoreQuantita
        {
            get { return ordinifornitorequantita; }
            set { ordinifornitorequantita = value; OnPropertyChanged("OrdiniFornitoreQuantita"); }
        }
        string impegniclientiquantita;
        [LunghezzaMax(1)]

        public string ImpegniClientiQuantita
        {
            get { return impegniclientiquantita; }
            set { impegniclientiquantita = value; OnPropertyChanged("ImpegniClientiQuantita"); }
        }
        string costoultimovalore;
        [LunghezzaMax(1)]

        public string CostoUltimoValore
        {
            get { return costoultimovalore; }
            set { costoultimovalore = value; OnPropertyChanged("CostoUltimoValore"); }
        }
        /// <summary>
        /// The sw-prefixed properties are nullable bools, so each can be true, false or null. The
        /// constructor gives this flag and every flag down to swCalcoloProvvigioni a non-null
        /// value. Of the sw flags declared later, only swRichiestaDatiAccompagnatori and
        /// swInputCodiceBarre are set there; the rest start as null.
        /// </summary>
        bool? swresovuoti;

        public bool? swResoVuoti
        {
            get { return swresovuoti; }
            set { swresovuoti = value; OnPropertyChanged("swResoVuoti"); }
        }
        bool? swdocumentoripetitivo;

        public bool? swDocumentoRipetitivo
        {
            get { return swdocumentoripetitivo; }
            set { swdocumentoripetitivo = value; OnPropertyChanged("swDocumentoRipetitivo"); }
        }
        bool? swrichiestacommessa;

        public bool? swRichiestaCommessa
        {
            get { return swrichiestacommessa; }
            set { swrichiestacommessa = value; OnPropertyChanged("swRichiestaCommessa"); }
        }
        bool? swbloccoqtanegativa;

        public bool? swBloccoQtaNegativa
        {
            get { return swbloccoqtanegativa; }
            set { swbloccoqtanegativa = value; OnPropertyChanged("swBloccoQtaNegativa"); }
        }
        bool? swarticoloduplicato;

        public bool? swArticoloDuplicato
        {
            get { return swarticoloduplicato; }
            set { swarticoloduplicato = value; OnPropertyChanged("swArticoloDuplicato"); }
        }
        bool? swprezzoivato;

        public bool? swPrezzoIvato
        {
            get { return swprezzoivato; }
            set { swprezzoivato = value; OnPropertyChanged("swPrezzoIvato"); }
        }
        bool? swprezzounitarioobbligatorio;

        public bool? swPrezzoUnitarioObbligatorio
        {
            get { return swprezzounitarioobbligatorio; }
            set { swprezzounitarioobbligatorio = value; OnPropertyChanged("swPrezzoUnitarioObbligatorio"); }
        }
        bool? swrichiestastampaprezzi;

        public bool? swRichiestaStampaPrezzi
        {
            get { return swrichiestastampaprezzi; }
            set { swrichiestastampaprezzi = value; OnPropertyChanged("swRichiestaStampaPrezzi"); }
        }
        bool? swcontrollostampaeffettuata;

        public bool? swControlloStampaEffettuata
        {
            get { return swcontrollostampaeffettuata; }
            set { swcontrollostampaeffettuata = value; OnPropertyChanged("swControlloStampaEffettuata"); }
        }
        bool? swcalcolocolli;

        public bool? swCalcoloColli
        {
            get { return swcalcolocolli; }
            set { swcalcolocolli = value; OnPropertyChanged("swCalcoloColli"); }
        }
        bool? swcalcoloprovvigioni;

        public bool? swCalcoloProvvigioni
        {
            get { return swcalcoloprovvigioni; }
            set { swcalcoloprovvigioni = value; OnPropertyChanged("swCalcoloProvvigioni"); }
        }
        /// <summary>
        /// OrdineCalcoloPrezzo is a string, so the constructor's default "1" is stored as one
        /// character, not as a number.
        /// </summary>
        string ordinecalcoloprezzo;
        [LunghezzaMax(1)]

        public string OrdineCalcoloPrezzo
        {
            get { return ordinecalcoloprezzo; }
            set { ordinecalcoloprezzo = value; OnPropertyChanged("OrdineCalcoloPrezzo"); }
        }
        /// <summary>
        /// Like the other Id-prefixed nullable ints, this holds only a key value. It starts as null
        /// and is not validated here.
        /// </summary>
        int? idlineavenditaacquisti;

        public int? IdLineaVenditaAcquisti
        {
            get { return idlineavenditaacquisti; }
            set { idlineavenditaacquisti = value; OnPropertyChanged("IdLineaVenditaAcquisti"); }
        }
        /// <summary>
        /// TipoNumerazione defaults to "V" in the constructor. That single character fits the
        /// one-character limit on the property.
        /// </summary>
        string tiponumerazione;
        [LunghezzaMax(1)]

        public string TipoNumerazione
        {
            get { return tiponumerazione; }
            set { tiponumerazione = value; OnPropertyChanged("TipoNumerazione"); }
        }
        int? idclientefisso;

        public int? IdClienteFisso
        {
            get { return idclientefisso; }
            set { idclientefisso = value; OnPropertyChanged("IdClienteFisso"); }
        }
        bool? swrichiestadatiaccompagnatori;

        public bool? swRichiestaDatiAccompagnatori
        {
            get { return swrichiestadatiaccompagnatori; }
            set { swrichiestadatiaccompagnatori = value; OnPropertyChanged("swRichiestaDatiAccompagnatori"); }
        }
        /// <summary>
        /// AspettoBeni has a limit of 30 characters. The constructor's default "A VISTA" is 7
        /// characters long, so it fits within that limit.
        /// </summary>
        string aspettobeni;
        [LunghezzaMax(30)]

        public string AspettoBeni
        {
            get { return aspettobeni; }
            set { aspettobeni = value; OnPropertyChanged("AspettoBeni"); }
        }
        /// <summary>
        /// TrasportoCura defaults to "M". It is another one-character code that the indexer does
        /// not check.
        /// </summary>
        string trasportocura;
        [LunghezzaMax(1)]

        public string TrasportoCura
        {
            get { return trasportocura; }
            set { trasportocura = value; OnPropertyChanged("TrasportoCura"); }
        }
        /// <summary>
        /// Both registration causal fields are nullable ints with no attribute. A new record leaves
        /// them null.
        /// </summary>
        int? causaleregistrazionedocumento;

        public int? CausaleRegistrazioneDocumento
        {
            get { return causaleregistrazionedocumento; }
            set { causaleregistrazionedocumento = value; OnPropertyChanged("CausaleRegistrazioneDocumento"); }
        }
        int? causaleregistrazioneincassopagamento;

        public int? CausaleRegistrazioneIncassoPagamento
        {
            get { return causaleregistrazioneincassopagamento; }
            set { causaleregistrazioneincassopagamento = value; OnPropertyChanged("CausaleRegistrazioneIncassoPagamento"); }
        }
        /// <summary>
        /// Despite its name, DataRegistrazioneDocumento is a one-character string, not a date. The
        /// constructor sets it and DataRegistrazioneIncassoPagamento to "D".
        /// </summary>
        string dataregistrazionedocumento;
        [LunghezzaMax(1)]

        public string DataRegistrazioneDocumento
        {
            get { return dataregistrazionedocumento; }
            set { dataregistrazionedocumento = value; OnPropertyChanged("DataRegistrazioneDocumento"); }
        }
        string dataregistrazioneincassopagamento;
        [LunghezzaMax(1)]

        public string DataRegistrazioneIncassoPagamento
        {
            get { return dataregistrazioneincassopagamento; }
            set { dataregistrazioneincassopagamento = value; OnPropertyChanged("DataRegistrazioneIncassoPagamento"); }
        }
        int? idcausalescaricodistintabase;

        public int? IdCausaleScaricoDistintaBase
        {
            get { return idcausalescaricodistintabase; }
            set { idcausalescaricodistintabase = value; OnPropertyChanged("IdCausaleScaricoDistintaBase"); }
        }
        int? idcausalecaricodistintabase;

        public int? IdCausaleCaricoDistintaBase
        {
            get { return idcausalecaricodistintabase; }
            set { idcausalecaricodistintabase = value; OnPropertyChanged("IdCausaleCaricoDistintaBase"); }
        }
        /// <summary>
        /// The Accise fields are one- or three-character strings. None of them has a default, so
        /// all start as null.
        /// </summary>
        string acciseregistro;
        [LunghezzaMax(1)]

        public string AcciseRegistro
        {
            get { return acciseregistro; }
            set { acciseregistro = value; OnPropertyChanged("AcciseRegistro"); }
        }
        string accisetipodocumento;
        [LunghezzaMax(3)]

        public string AcciseTipoDocumento
        {
            get { return accisetipodocumento; }
            set { accisetipodocumento = value; OnPropertyChanged("AcciseTipoDocumento"); }
        }
        string accisetipomovimento;
        [LunghezzaMax(1)]

        public string AcciseTipoMovimento
        {
            get { return accisetipomovimento; }
            set { accisetipomovimento = value; OnPropertyChanged("AcciseTipoMovimento"); }
        }
        string accisecausale;
        [LunghezzaMax(3)]

        public string AcciseCausale
        {
            get { return accisecausale; }
            set { accisecausale = value; OnPropertyChanged("AcciseCausale"); }
        }
        string accisetiporichiesta;
        [LunghezzaMax(1)]

        public string AcciseTipoRichiesta
        {
            get { return accisetiporichiesta; }
            set { accisetiporichiesta = value; OnPropertyChanged("AcciseTipoRichiesta"); }
        }
        string accisestoccaggio;
        [LunghezzaMax(1)]

        public string AcciseStoccaggio
        {
            get { return accisestoccaggio; }
            set { accisestoccaggio = value; OnPropertyChanged("AcciseStoccaggio"); }
        }
        bool? swinputcodicebarre;

        public bool? swInputCodiceBarre
        {
            get { return swinputcodicebarre; }
            set { swinputcodicebarre = value; OnPropertyChanged("swInputCodiceBarre"); }
        }
        bool? swevasionetutticlientifornitori;

        public bool? swEvasioneTuttiClientiFornitori
        {
            get { return swevasionetutticlientifornitori; }
            set { swevasionetutticlientifornitori = value; OnPropertyChanged("swEvasioneTuttiClientiFornitori"); }
        }
        int? idcausaletrasporto;

        public int? IdCausaleTrasporto
        {
            get { return idcausaletrasporto; }
            set { idcausaletrasporto = value; OnPropertyChanged("IdCausaleTrasporto"); }
        }
        string tipodocumentostampa;
        [LunghezzaMax(10)]

        public string TipoDocumentoStampa
        {
            get { return tipodocumentostampa; }
            set { tipodocumentostampa = value; OnPropertyChanged("TipoDocumentoStampa"); }
        }
        /// <summary>
        /// NumeroCopie is a short?, unlike NumeroCopieComodato, which is an int?. A caller copying
        /// between the two must convert, and values outside the short range cannot be stored here.
        /// </summary>
        short? numerocopie;
        [CifreIntere(1)]

        public short? NumeroCopie
        {
            get { return numerocopie; }
            set { numerocopie = value; OnPropertyChanged("NumeroCopie"); }
        }
        /// <summary>
        /// NumeroRigheStampa has no attribute, unlike NumeroCopie above it. It starts as null.
        /// </summary>
        int? numerorighestampa;

        public int? NumeroRigheStampa
        {
            get { return numerorighestampa; }
            set { numerorighestampa = value; OnPropertyChanged("NumeroRigheStampa"); }
        }
        string tipointestazionedocumento;
        [LunghezzaMax(1)]

        public string TipoIntestazioneDocumento
        {
            get { return tipointestazionedocumento; }
            set { tipointestazionedocumento = value; OnPropertyChanged("TipoIntestazioneDocumento"); }
        }
        bool? swcontabilizzazionecorrispettivi;

        public bool? swContabilizzazioneCorrispettivi
        {
            get { return swcontabilizzazionecorrispettivi; }
            set { swcontabilizzazionecorrispettivi = value; OnPropertyChanged("swContabilizzazioneCorrispettivi"); }
        }
        string controllofido;
        [LunghezzaMax(1)]

        public string ControlloFido
        {
            get { return controllofido; }
            set { controllofido = value; OnPropertyChanged("ControlloFido"); }
        }
        string propostatiporigo;
        [LunghezzaMax(1)]

        public string PropostaTipoRigo
        {
            get { return propostatiporigo; }
            set { propostatiporigo = value; OnPropertyChanged("PropostaTipoRigo"); }
        }
        string gestionelotti;
        [LunghezzaMax(2)]

        public string GestioneLotti
        {
            get { return gestionelotti; }
            set { gestionelotti = value; OnPropertyChanged("GestioneLotti"); }
        }
        string tiporegistratorecassa;
        [LunghezzaMax(3)]

        public string TipoRegistratoreCassa
        {
            get { return tiporegistratorecassa; }
            set { tiporegistratorecassa = value; OnPropertyChanged("TipoRegistratoreCassa"); }
        }
        /// <summary>
        /// This path carries the largest limit in the class, 999. Like the other strings, the
        /// setter stores whatever it is given.
        /// </summary>
        string percorsofileregistratorecassa;
        [LunghezzaMax(999)]

        public string PercorsoFileRegistratoreCassa
        {
            get { return percorsofileregistratorecassa; }
            set { percorsofileregistratorecassa = value; OnPropertyChanged("PercorsoFileRegistratoreCassa"); }
        }
        string modellobuono;
        [LunghezzaMax(2)]

        public string ModelloBuono
        {
            get { return modellobuono; }
            set { modellobuono = value; OnPropertyChanged("ModelloBuono"); }
        }
        /// <summary>
        /// SezionaleStampaBuono is a nullable int marked with CifreIntere(2). Only the attribute
        /// expresses that rule; the setter stores any int.
        /// </summary>
        int? sezionalestampabuono;
        [CifreIntere(2)]

        public int? SezionaleStampaBuono
        {
            get { return sezionalestampabuono; }
            set { sezionalestampabuono = value; OnPropertyChanged("SezionaleStampaBuono"); }
        }
        /// <summary>
        /// The RegistratoreCassa port, baud, parity, data bits, stop bits and handshake settings
        /// are nullable ints, each carrying its own CifreIntere count. This class does no mapping
        /// from them to serial-port settings.
        /// </summary>
        int? registratorecassaportacom;
        [CifreIntere(2)]

        public int? RegistratoreCassaPortaCom
        {
            get { return registratorecassaportacom; }
            set { registratorecassaportacom = value; OnPropertyChanged("RegistratoreCassaPortaCom"); }
        }
        int? registratorecassabaud;
        [CifreIntere(6)]

        public int? RegistratoreCassaBaud
        {
            get { return registratorecassabaud; }
            set { registratorecassabaud = value; OnPropertyChanged("RegistratoreCassaBaud"); }
        }
        int? registratorecassaparity;
        [CifreIntere(1)]

        public int? RegistratoreCassaParity
        {
            get { return registratorecassaparity; }
            set { registratorecassaparity = value; OnPropertyChanged("RegistratoreCassaParity"); }
        }
        int? registratorecassadatabits;
        [CifreIntere(1)]

        public int? RegistratoreCassaDataBits
        {
            get { return registratorecassadatabits; }
            set { registratorecassadatabits = value; OnPropertyChanged("RegistratoreCassaDataBits"); }
        }
        int? registratorecassastopbits;
        [CifreIntere(1)]

        public int? RegistratoreCassaStopBits
        {
            get { return registratorecassastopbits; }
            set { registratorecassastopbits = value; OnPropertyChanged("RegistratoreCassaStopBits"); }
        }
        int? registratorecassahandshake;
        [CifreIntere(1)]

        public int? RegistratoreCassaHandshake
        {
            get { return registratorecassahandshake; }
            set { registratorecassahandshake = value; OnPropertyChanged("RegistratoreCassaHandshake"); }
        }
        /// <summary>
        /// FETipoDocumento is a free string with a limit of 10. It has no default, and the indexer
        /// does not check it.
        /// </summary>
        string fetipodocumento;
        [LunghezzaMax(10)]

        public string FETipoDocumento
        {
            get { return fetipodocumento; }
            set { fetipodocumento = value; OnPropertyChanged("FETipoDocumento"); }
        }
        /// <summary>
        /// NumeroCopieComodato and NumeroRigheComodato carry no attribute. They start as null.
        /// </summary>
        int? numerocopiecomodato;

        public int? NumeroCopieComodato
        {
            get { return numerocopiecomodato; }
            set { numerocopiecomodato = value; OnPropertyChanged("NumeroCopieComodato"); }
        }
        int? numerorighecomodato;

        public int? NumeroRigheComodato
        {
            get { return numerorighecomodato; }
            set { numerorighecomodato = value; OnPropertyChanged("NumeroRigheComodato"); }
        }
        bool? swrettificavuoti;

        public bool? swRettificaVuoti
        {
            get { return swrettificavuoti; }
            set { swrettificavuoti = value; OnPropertyChanged("swRettificaVuoti"); }
        }
        string statistichemensili;
        [LunghezzaMax(1)]

        public string StatisticheMensili
        {
            get { return statistichemensili; }
            set { statistichemensili = value; OnPropertyChanged("StatisticheMensili"); }
        }
        string focusmodifica;
        [LunghezzaMax(1)]

        public string FocusModifica
        {
            get { return focusmodifica; }
            set { focusmodifica = value; OnPropertyChanged("FocusModifica"); }
        }
        bool? swdescrizioneaggiuntivastessorigo;

        public bool? swDescrizioneAggiuntivaStessoRigo
        {
            get { return swdescrizioneaggiuntivastessorigo; }
            set { swdescrizioneaggiuntivastessorigo = value; OnPropertyChanged("swDescrizioneAggiuntivaStessoRigo"); }
        }
        bool? swesclusionericercaprezzi;

        public bool? swEsclusioneRicercaPrezzi
        {
            get { return swesclusionericercaprezzi; }
            set { swesclusionericercaprezzi = value; OnPropertyChanged("swEsclusioneRicercaPrezzi"); }
        }
        /// <summary>
        /// RegistratoreCassaTerminalServer is a nullable bool without the sw prefix. It is not set
        /// in the constructor, so it starts as null.
        /// </summary>
        bool? registratorecassaterminalserver;

        public bool? RegistratoreCassaTerminalServer
        {
            get { return registratorecassaterminalserver; }
            set { registratorecassaterminalserver = value; OnPropertyChanged("RegistratoreCassaTerminalServer"); }
        }
        bool? swstampaprezziivati;

        public bool? swStampaPrezziIvati
        {
            get { return swstampaprezziivati; }
            set { swstampaprezziivati = value; OnPropertyChanged("swStampaPrezziIvati"); }
        }
        bool? swpasswordcancellazione;

        public bool? swPasswordCancellazione
        {
            get { return swpasswordcancellazione; }
            set { swpasswordcancellazione = value; OnPropertyChanged("swPasswordCancellazione"); }
        }
        string causalesian;
        [LunghezzaMax(3)]

        public string CausaleSian
        {
            get { return causalesian; }
            set { causalesian = value; OnPropertyChanged("CausaleSian"); }
        }
        bool? swucsian;

        public bool? swUCSian
        {
            get { return swucsian; }
            set { swucsian = value; OnPropertyChanged("swUCSian"); }
        }
        bool? swprotocolloiva;

        public bool? swProtocolloIVA
        {
            get { return swprotocolloiva; }
            set { swprotocolloiva = value; OnPropertyChanged("swProtocolloIVA"); }
        }
        bool? swschedahaccpdatainizio;

        public bool? swSchedaHaccpDataInizio
        {
            get { return swschedahaccpdatainizio; }
            set { swschedahaccpdatainizio = value; OnPropertyChanged("swSchedaHaccpDataInizio"); }
        }
        bool? swart73;

        public bool? swArt73
        {
            get { return swart73; }
            set { swart73 = value; OnPropertyChanged("swArt73"); }
        }
        bool? swnostampadescrizioneaggiuntiva;

        public bool? swNoStampaDescrizioneAggiuntiva
        {
            get { return swnostampadescrizioneaggiuntiva; }
            set { swnostampadescrizioneaggiuntiva = value; OnPropertyChanged("swNoStampaDescrizioneAggiuntiva"); }
        }
        bool? swnumerazionegiornaliera;

        public bool? swNumerazioneGiornaliera
        {
            get { return swnumerazionegiornaliera; }
            set { swnumerazionegiornaliera = value; OnPropertyChanged("swNumerazioneGiornaliera"); }
        }
        /// <summary>
        /// The IP address and RegistratoreCassaPorta are kept as text, with limits of 15 and 5.
        /// This port is a separate value from the numeric RegistratoreCassaPortaCom.
        /// </summary>
        string registratorecassaip;
        [LunghezzaMax(15)]

        public string RegistratoreCassaIP
        {
            get { return registratorecassaip; }
            set { registratorecassaip = value; OnPropertyChanged("RegistratoreCassaIP"); }
        }
        string registratorecassaporta;
        [LunghezzaMax(5)]

        public string RegistratoreCassaPorta
        {
            get { return registratorecassaporta; }
            set { registratorecassaporta = value; OnPropertyChanged("RegistratoreCassaPorta"); }
        }
        string registratorecassamodello;
        [LunghezzaMax(10)]

        public string RegistratoreCassaModello
        {
            get { return registratorecassamodello; }
            set { registratorecassamodello = value; OnPropertyChanged("RegistratoreCassaModello"); }
        }
        bool? swstampaquantitalotti;

        public bool? swStampaQuantitaLotti
        {
            get { return swstampaquantitalotti; }
            set { swstampaquantitalotti = value; OnPropertyChanged("swStampaQuantitaLotti"); }
        }
        /// <summary>
        /// RegistratoreCassaXml70 is another unprefixed nullable bool with no default.
        /// </summary>
        bool? registratorecassaxml70;

        public bool? RegistratoreCassaXml70
        {
            get { return registratorecassaxml70; }
            set { registratorecassaxml70 = value; OnPropertyChanged("RegistratoreCassaXml70"); }
        }
        /// <summary>
        /// IdRegistratoreCassa stores a key as a nullable int. Nothing here checks it against the
        /// separate cash-register fields above.
        /// </summary>
        int? idregistratorecassa;

        public int? IdRegistratoreCassa
        {
            get { return idregistratorecassa; }
            set { idregistratorecassa = value; OnPropertyChanged("IdRegistratoreCassa"); }
        }
        bool? swstampadatife;

        public bool? swStampaDatiFE
        {
            get { return swstampadatife; }
            set { swstampadatife = value; OnPropertyChanged("swStampaDatiFE"); }
        }
        bool? swstampaprezzisi;

        public bool? swStampaPrezziSi
        {
            get { return swstampaprezzisi; }
            set { swstampaprezzisi = value; OnPropertyChanged("swStampaPrezziSi"); }
        }
        bool? swstampabarcode;

        public bool? swStampaBarcode
        {
            get { return swstampabarcode; }
            set { swstampabarcode = value; OnPropertyChanged("swStampaBarcode"); }
        }
        bool? swscaricolottiautomatico;

        public bool? swScaricoLottiAutomatico
        {
            get { return swscaricolottiautomatico; }
            set { swscaricolottiautomatico = value; OnPropertyChanged("swScaricoLottiAutomatico"); }
        }
        /// <summary>
        /// A new property should follow the same pattern: a backing field, an optional limit
        /// attribute, and a setter that notifies with the exact property name. If the field is
        /// required, it also needs a check in the indexer below.
        /// </summary>
        bool? swcalcolospesefattura;

        public bool? swCalcoloSpeseFattura
        {
            get { return swcalcolospesefattura; }
            set { swcalcolospesefattura = value; OnPropertyChanged("swCalcoloSpeseFattura"); }
        }

        /// <summary>
        /// Error always returns null, so there is never an object-level message. All error text
        /// comes from the per-column indexer.
        /// </summary>
        public string Error => null;

        /// <summary>
        /// The indexer is called with a column name and returns either "Campo obbligatorio" or
        /// null. It also recomputes IsValid for the whole record on every call.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset first so that a record which has just been completed becomes
                // valid again. The four checks below can only clear the flag, never set it.
                IsValid = true;
                // One shared message is used for every required field, so the text never tells the
                // user which field is missing. The binding shows it beside the queried column.
                string msg = "Campo obbligatorio";
                // messaggio stays null for any column that is not among the four, including names
                // that differ only in case. The comparisons below are exact, case-sensitive string
                // equality.
                string messaggio = null;
                // Every check runs whatever the column is. For example, with Codice empty and
                // Descrizione set to "X", asking for "Descrizione" returns null but still leaves
                // IsValid false.
                if (string.IsNullOrEmpty(Codice)) { IsValid = false; if (columnName == "Codice") messaggio = msg; }
                if (string.IsNullOrEmpty(Descrizione)) { IsValid = false; if (columnName == "Descrizione") messaggio = msg; }
                if (string.IsNullOrEmpty(TipoRichiesta)) { IsValid = false; if (columnName == "TipoRichiesta") messaggio = msg; }
                // string.IsNullOrEmpty treats a value made only of spaces as present, so "   "
                // passes these required checks.
                if (string.IsNullOrEmpty(TipoDocumento)) { IsValid = false; if (columnName == "TipoDocumento") messaggio = msg; }

                // Only the queried column's message is returned. The state of the other required
                // fields shows only through IsValid.
                return messaggio;
            }
        }

        /// <summary>
        /// The constructor assigns defaults through the property setters, so each one raises a
        /// change notification. Codice, Descrizione and TipoDocumento are left null, which means a
        /// new record is invalid until they are filled.
        /// </summary>
        public Documentimagazzino()
        {
            // This one-character default satisfies the TipoRichiesta required check, which runs on
            // IsNullOrEmpty.
            TipoRichiesta = "D";
            GiornaleMagazzino = null;
            // From here on, the flags receive concrete values, so a view starts them as checked or
            // unchecked instead of indeterminate.
            swResoVuoti = false;
            swDocumentoRipetitivo = false;
            swRichiestaCommessa = false;
            swBloccoQtaNegativa = false;
            // swArticoloDuplicato is one of the flags that starts as true.
            // swControlloStampaEffettuata, swCalcoloColli, swCalcoloProvvigioni and
            // swRichiestaDatiAccompagnatori also start as true.
            swArticoloDuplicato = true;
            swPrezzoIvato = false;
            swPrezzoUnitarioObbligatorio = false;
            swRichiestaStampaPrezzi = false;
            // After this line, the defaults move on past the flag block to the remaining text and
            // flag fields further down in the class.
            swControlloStampaEffettuata = true;
            swCalcoloColli = true;
            swCalcoloProvvigioni = true;
            // This is set as the string "1", matching the string type of OrdineCalcoloPrezzo.
            OrdineCalcoloPrezzo = "1";
            TipoNumerazione = "V";
            swRichiestaDatiAccompagnatori = true;
            // At 7 characters, the default stays within the 30-character limit declared on
            // AspettoBeni.
            AspettoBeni = "A VISTA";
            TrasportoCura = "M";
            // Both registration-date codes get the same "D" default.
            DataRegistrazioneDocumento = "D";
            DataRegistrazioneIncassoPagamento = "D";
            // This is the last default. Every property not assigned in this constructor keeps the
            // language default for its type: null for strings and nullable types, and 0 for Id.
            swInputCodiceBarre = false;
        }
    }
}
