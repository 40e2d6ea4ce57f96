/*
 * Holds one subject record as plain get/set properties with no logic: identity, legal and domicile
 * addresses, contacts, documents, tax and consent flags, and payment-card fields. Optional values
 * use Nullable types, so an unset date, number or flag reads as null rather than 0 or false; Id is
 * the only non-nullable value-type property. Related rows are reached through virtual properties:
 * five single references and many List collections, with several element types appearing twice
 * under different suffixes. The constructor fills every collection with an empty list, while the
 * single references start null until assigned. Nothing here keeps a key property and its
 * navigation in step.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    /// <summary>
    /// Instances are mutable, and every property has a public setter, so any caller can replace a
    /// collection created by the constructor, including with null.
    /// </summary>
    public class anagrafica
    {
        /// <summary>
        /// Plain int key. A new instance has Id 0 until it is set, so this class alone cannot tell
        /// a record with Id 0 from one whose Id was never assigned.
        /// </summary>
        public int Id { get; set; }
        public string RicercaBreve { get; set; }
        public string TipoSoggetto { get; set; }
        public string Cognome { get; set; }
        public string Nome { get; set; }
        /// <summary>
        /// RagionprineVane through CapLegale, plus IndirizzoDomicilio, ComuneDomicilio and
        /// CapDomicilio, reappear with the same names and types in anagraficastorico, so a history
        /// row there can take these values field by field.
        /// </summary>
        public string RagionprineVane { get; set; }
        public string DescrizioneInterna { get; set; }
        public string CodiceFiscale { get; set; }
        public string PartitaIva { get; set; }
        public string Sesso { get; set; }
        /// <summary>
        /// Null means no birth date was entered. Callers must check HasValue before reading Value,
        /// which throws InvalidOperationException when the value is null.
        /// </summary>
        public Nullable<System.DateTime> DataNascita { get; set; }
        public string LuogoNascita { get; set; }
        public Nullable<int> TipologiaIndirizzoLegale { get; set; }
        public string IndirizzoLegale { get; set; }
        public string NumeroCivicoLegale { get; set; }
        public string ComuneLegale { get; set; }
        public string LocalitaLegale { get; set; }
        public string CapLegale { get; set; }
        public string CodiceFiscaleEstero { get; set; }
        public string CodiceIvaEstero { get; set; }
        public string StatoFederato { get; set; }
        /// <summary>
        /// DataCambioLegale and DataCambioDomicilio are independent nullable dates; nothing in this
        /// class sets them when the address fields change.
        /// </summary>
        public Nullable<System.DateTime> DataCambioLegale { get; set; }
        public string NumeroTelefono1 { get; set; }
        public string NumeroTelefono2 { get; set; }
        public string NumeroTelefono3 { get; set; }
        public string NumeroFax { get; set; }
        public string NumeroCellulare { get; set; }
        public Nullable<System.DateTime> DataCambioDomicilio { get; set; }
        public string IndirizzoDomicilio { get; set; }
        public string ComuneDomicilio { get; set; }
        /// <summary>
        /// Unlike the string CapLegale, CapDomicilio is a nullable int, both here and in
        /// anagraficastorico, so moving a value between the legal and domicile fields needs a
        /// conversion.
        /// </summary>
        public Nullable<int> CapDomicilio { get; set; }
        public string TelefonoDomicilio { get; set; }
        public string IndirizzoEmail { get; set; }
        public string SitoInternet { get; set; }
        public string Annotazioni { get; set; }
        public string StatoCivile { get; set; }
        public string TitoloStudio { get; set; }
        /// <summary>
        /// The sw-prefixed flags are Nullable&lt;bool&gt;, which gives three states: true, false,
        /// and null for not set. A test such as swInabile == true treats null the same as false.
        /// </summary>
        public Nullable<bool> swInabile { get; set; }
        public Nullable<System.DateTime> DataInabilita { get; set; }
        public string CodiceAttoInabilita { get; set; }
        /// <summary>
        /// IdTipoIncasso, IdTipologieRisorse, IdCtrHotel and IdAgenziaHotel hold nullable keys. The
        /// reference properties further down are separate members and are neither filled from these
        /// keys nor checked against them here.
        /// </summary>
        public Nullable<int> IdTipoIncasso { get; set; }
        public string TipoDocumentoEC { get; set; }
        public string NumeroDocumentoEC { get; set; }
        public string TipoPermessoEC { get; set; }
        public Nullable<System.DateTime> ScadenzaPermessoEC { get; set; }
        public string Cittadinanza { get; set; }
        public string CodiceSia { get; set; }
        public Nullable<int> IdTipologieRisorse { get; set; }
        public Nullable<int> IdCtrHotel { get; set; }
        public string DocumentoTipo { get; set; }
        public string DocumentoNumero { get; set; }
        public Nullable<System.DateTime> DocumentoData { get; set; }
        public string DocumentoLuogoRilascio { get; set; }
        public string Titolo { get; set; }
        public string IntestaCorrispondenza { get; set; }
        public string Veicolo { get; set; }
        public string VeicoloTarga { get; set; }
        public string CCIntestatario { get; set; }
        public string CCNumero { get; set; }
        public string CCCvv { get; set; }
        /// <summary>
        /// Card expiry is split into a nullable byte month and a nullable short year. The types
        /// alone allow 0–255 and up to 32767, so a range check such as 1–12 for the month is left
        /// to callers.
        /// </summary>
        public Nullable<byte> CCScadenzaMese { get; set; }
        public Nullable<short> CCScadenzaAnno { get; set; }
        public Nullable<bool> swConsensoMessaggi { get; set; }
        public Nullable<bool> swConsensoMarketing { get; set; }
        public Nullable<int> IdArrangiamento { get; set; }
        public string CodicePaeseEstero { get; set; }
        public string IdentificativoFiscaleEstero { get; set; }
        public string QuesturaDocumentoEC { get; set; }
        public string IndirizzoEmailPEC { get; set; }
        public Nullable<bool> swRubrica { get; set; }
        public string Livello { get; set; }
        public string NotaRistorante { get; set; }
        public Nullable<int> CodiceRubrica { get; set; }
        /// <summary>
        /// This is only a stored value: no code in this class updates DataUltimaModifica when
        /// another property is set.
        /// </summary>
        public Nullable<System.DateTime> DataUltimaModifica { get; set; }
        public string CodiceCuc { get; set; }
        public string FECodiceUfficioPA { get; set; }
        public string CodiceRegistrazione { get; set; }
        public Nullable<bool> swDomicilioStabileOrganizzazione { get; set; }
        public Nullable<int> IdLingua { get; set; }
        public Nullable<bool> swConsensoConservazione { get; set; }
        public Nullable<bool> swConsensoComunicazioneEsterni { get; set; }
        public string FERiferimentoAmministrativo { get; set; }
        public string FECausale { get; set; }
        public string FESezione { get; set; }
        public string FENumeroDocumento { get; set; }
        public Nullable<System.DateTime> FEDataDocumento { get; set; }
        public string FECodiceCommessaConvenzione { get; set; }
        public string FECodiceCUP { get; set; }
        public string FECodiceCIG { get; set; }
        /// <summary>
        /// IdMappatura and IdMappaturaStringa are two independent properties, one int and one
        /// string; setting one does not change the other.
        /// </summary>
        public Nullable<int> IdMappatura { get; set; }
        public string IdMappaturaStringa { get; set; }
        public Nullable<int> IdAgenziaHotel { get; set; }
        public Nullable<bool> swTargaStraniera { get; set; }
        public Nullable<int> TipoVeicolo { get; set; }
        /// <summary>
        /// The constructor does not create the single references, so each reads null until
        /// assigned. Because they are virtual, a derived type may override their getters.
        /// </summary>
        public virtual tipiincassi tipiincassi { get; set; }
        public virtual tipologierisorse tipologierisorse { get; set; }
        public virtual ctrhotel ctrhotel { get; set; }
        public virtual articoli articoli { get; set; }
        /// <summary>
        /// The suffix repeats the IdAgenziaHotel property name, in the same style as
        /// anagraficafamiliari, where anagrafica_IdAnagraficaFamiliare sits beside
        /// IdAnagraficaFamiliare.
        /// </summary>
        public virtual clifor clifor_IdAgenziaHotel { get; set; }
        /// <summary>
        /// Each List groups rows of another type that are related to this subject. In the element
        /// types shown in this document, such as anagraficaredditi or anagraficastorico, those rows
        /// carry an IdAnagrafica key and an anagrafica back-reference.
        /// </summary>
        public virtual List<aziende> aziende { get; set; }
        /// <summary>
        /// The suffixed list is a separate List instance from aziende, so a row added to one does
        /// not appear in the other.
        /// </summary>
        public virtual List<aziende> aziende_DomiciliazioneAtti { get; set; }
        public virtual List<clifor> clifor { get; set; }
        public virtual List<clifor> clifor_IdRappresentanteFiscale { get; set; }
        public virtual List<clifor> clifor_FitoIdSoggettoAutorizzato { get; set; }
        public virtual List<clientiinterno> clientiinterno { get; set; }
        public virtual List<agenda> agenda { get; set; }
        public virtual List<trattative> trattative { get; set; }
        public virtual List<referenti> referenti { get; set; }
        public virtual List<referenti> referenti_IdReferente { get; set; }
        public virtual List<tecnici> tecnici { get; set; }
        public virtual List<vettori> vettori { get; set; }
        public virtual List<studio> studio { get; set; }
        public virtual List<studioprofessionisti> studioprofessionisti { get; set; }
        public virtual List<conticorrenti> conticorrenti { get; set; }
        public virtual List<aziendeattivitadatiannuali> aziendeattivitadatiannuali { get; set; }
        public virtual List<aziendeattivitadatiannuali> aziendeattivitadatiannuali_IdAnagraficaDelegato { get; set; }
        public virtual List<rapportilavoro> rapportilavoro { get; set; }
        public virtual List<aziendecarichprinevani> aziendecarichprinevani { get; set; }
        public virtual List<aziendeappalto> aziendeappalto { get; set; }
        public virtual List<aziendeappalto> aziendeappalto_IDCommittente { get; set; }
        /// <summary>
        /// There are two lists of anagraficafamiliari because that type carries two subject keys,
        /// IdAnagrafica and IdAnagraficaFamiliare, each with its own anagrafica navigation. One
        /// subject can therefore sit on either side of a relative link, and each side has its own
        /// list here.
        /// </summary>
        public virtual List<anagraficafamiliari> anagraficafamiliari { get; set; }
        public virtual List<anagraficafamiliari> anagraficafamiliari_IdAnagraficaFamiliare { get; set; }
        /// <summary>
        /// One subject can have several anagraficadatiannuali rows, each with its own
        /// AnnoDecorrenza. The list enforces no uniqueness per year and keeps rows in insertion
        /// order.
        /// </summary>
        public virtual List<anagraficadatiannuali> anagraficadatiannuali { get; set; }
        public virtual List<anagraficaredditi> anagraficaredditi { get; set; }
        public virtual List<aziendesedi> aziendesedi { get; set; }
        public virtual List<anagraficadati770> anagraficadati770 { get; set; }
        public virtual List<clifordestinazioni> clifordestinazioni { get; set; }
        public virtual List<rapportilavoroprecedenti> rapportilavoroprecedenti { get; set; }
        /// <summary>
        /// Holds the history rows for this subject. List keeps them in insertion order, so sort on
        /// DataFineValidita to read them in date order.
        /// </summary>
        public virtual List<anagraficastorico> anagraficastorico { get; set; }
        public virtual List<anagraficaoneri> anagraficaoneri { get; set; }
        public virtual List<rapportilavoro730> rapportilavoro730 { get; set; }
        public virtual List<caaf> caaf { get; set; }
        public virtual List<prenotazioni> prenotazioni { get; set; }
        public virtual List<prenotazionicomponenti> prenotazionicomponenti { get; set; }
        public virtual List<cassa> cassa { get; set; }
        public virtual List<cassa> cassa_IdAnagraficaReferente { get; set; }
        public virtual List<prenotazioniconti> prenotazioniconti { get; set; }
        public virtual List<ldtestata770> ldtestata770 { get; set; }
        public virtual List<latestata770> latestata770 { get; set; }
        public virtual List<matrimonicontatti> matrimonicontatti { get; set; }
        public virtual List<matrimonicontatti> matrimonicontatti_IdAnagrafica2 { get; set; }
        public virtual List<matrimonieventi> matrimonieventi { get; set; }
        public virtual List<matrimonieventi> matrimonieventi_IdCommittente2 { get; set; }
        public virtual List<tabellafe> tabellafe { get; set; }
        public virtual List<rapportilavoroanf> rapportilavoroanf { get; set; }
        public virtual List<preventivi> preventivi { get; set; }
        public virtual List<condomini> condomini { get; set; }
        public virtual List<condomini> condomini_IdAnagraficaConduttore { get; set; }
        public virtual List<memorandum> memorandum { get; set; }
    
        /// <summary>
        /// Creates each of the 50 collection properties as an empty List, so code can add to or
        /// enumerate any collection of a new instance without a null check. The five single
        /// references are left null.
        /// </summary>
        public anagrafica()
        {
            this.aziende = new List<aziende>();
            this.aziende_DomiciliazioneAtti = new List<aziende>();
            this.clifor = new List<clifor>();
            this.clifor_IdRappresentanteFiscale = new List<clifor>();
            this.clifor_FitoIdSoggettoAutorizzato = new List<clifor>();
            this.clientiinterno = new List<clientiinterno>();
            this.agenda = new List<agenda>();
            this.trattative = new List<trattative>();
            this.referenti = new List<referenti>();
            this.referenti_IdReferente = new List<referenti>();
            this.tecnici = new List<tecnici>();
            this.vettori = new List<vettori>();
            this.studio = new List<studio>();
            this.studioprofessionisti = new List<studioprofessionisti>();
            this.conticorrenti = new List<conticorrenti>();
            this.aziendeattivitadatiannuali = new List<aziendeattivitadatiannuali>();
            this.aziendeattivitadatiannuali_IdAnagraficaDelegato = new List<aziendeattivitadatiannuali>();
            this.rapportilavoro = new List<rapportilavoro>();
            this.aziendecarichprinevani = new List<aziendecarichprinevani>();
            this.aziendeappalto = new List<aziendeappalto>();
            this.aziendeappalto_IDCommittente = new List<aziendeappalto>();
            this.anagraficafamiliari = new List<anagraficafamiliari>();
            this.anagraficafamiliari_IdAnagraficaFamiliare = new List<anagraficafamiliari>();
            this.anagraficadatiannuali = new List<anagraficadatiannuali>();
            this.anagraficaredditi = new List<anagraficaredditi>();
            this.aziendesedi = new List<aziendesedi>();
            this.anagraficadati770 = new List<anagraficadati770>();
            this.clifordestinazioni = new List<clifordestinazioni>();
            this.rapportilavoroprecedenti = new List<rapportilavoroprecedenti>();
            this.anagraficastorico = new List<anagraficastorico>();
            this.anagraficaoneri = new List<anagraficaoneri>();
            this.rapportilavoro730 = new List<rapportilavoro730>();
            this.caaf = new List<caaf>();
            this.prenotazioni = new List<prenotazioni>();
            this.prenotazionicomponenti = new List<prenotazionicomponenti>();
            this.cassa = new List<cassa>();
            this.cassa_IdAnagraficaReferente = new List<cassa>();
            this.prenotazioniconti = new List<prenotazioniconti>();
            this.ldtestata770 = new List<ldtestata770>();
            this.latestata770 = new List<latestata770>();
            this.matrimonicontatti = new List<matrimonicontatti>();
            this.matrimonicontatti_IdAnagrafica2 = new List<matrimonicontatti>();
            this.matrimonieventi = new List<matrimonieventi>();
            this.matrimonieventi_IdCommittente2 = new List<matrimonieventi>();
            this.tabellafe = new List<tabellafe>();
            this.rapportilavoroanf = new List<rapportilavoroanf>();
            this.preventivi = new List<preventivi>();
            this.condomini = new List<condomini>();
            this.condomini_IdAnagraficaConduttore = new List<condomini>();
            this.memorandum = new List<memorandum>();
        }
    }
}
