/*
 * Bindable models for exporting till documents to accounting, plus the plain ledger and registry
 * records they refer to. FileContabxml wraps a list of CassaEsporta. Each CassaEsporta holds
 * header values, an Anagrafica, a Clifor and three collections: account lines (CassaEsportaConti),
 * VAT lines (CassaEsportaIva) and payments (Partiteincassi). The ZENRELORModel subclasses raise
 * OnPropertyChanged from every setter, whereas Partite, Partitescadenze, Partiteincassi,
 * Anagrafica and Clifor are auto-property classes that raise no events. Nothing in the file fills
 * or validates these objects, and no collection is initialized, so the caller builds the whole
 * tree.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace AcquisizioneFrontOffice
{
    namespace Model
    {
        // classe x gestione trasversale apps
        public class FileContabxml : ZENRELORModel
        {
            /// <summary>
            /// Backing field starts null, so Lista must be assigned before rows can be added to it.
            /// </summary>
            ObservableCollection<CassaEsporta> lista;
            public ObservableCollection<CassaEsporta> Lista
            {
                get
                {
                    return lista;
                }
                set
                {
                    lista = value;
                    // This fires only when the whole collection is replaced. Adding or removing
                    // rows inside it is reported by the ObservableCollection's own
                    // CollectionChanged event.
                    OnPropertyChanged("Lista");
                }
            }
        }
        /// <summary>
        /// One till document flattened for export to accounting: header, account holder and
        /// customer, account lines, VAT lines and payments. Every setter raises OnPropertyChanged
        /// with the property name as a literal string, so renaming a property without updating bridator
        /// string silently breaks WPF bindings.
        /// </summary>
        public class CassaEsporta : ZENRELORModel
        {
            /// <summary>
            /// Three-state flag: a new instance reads null, which is distinct from false, until the
            /// caller sets it.
            /// </summary>
            bool? swstessodb;
            public bool? swStessoDB
            {
                get
                {
                    return swstessodb;
                }
                set
                {
                    swstessodb = value;
                    // The setter does not compare the old and new values, so assigning the same
                    // value again still raises a notification. The same holds for every setter in
                    // these classes.
                    OnPropertyChanged("swStessoDB");
                }
            }
            int codiceattivita;
            /// <summary>
            /// CodiceAttivita is a plain int, so an unset value reads 0.
            /// </summary>
            public int CodiceAttivita
            {
                get
                {
                    return codiceattivita;
                }
                set
                {
                    codiceattivita = value;
                    OnPropertyChanged("CodiceAttivita");
                }
            }
            // tabella cassa
            int idcassa;
            /// <summary>
            /// IdCassa is an int, like Cassa.Id, so the key carries over without conversion.
            /// </summary>
            public int IdCassa
            {
                get
                {
                    return idcassa;
                }
                set
                {
                    idcassa = value;
                    OnPropertyChanged("IdCassa");
                }
            }
            int sezionale;
            /// <summary>
            /// Sezionale is an int here but a byte in Cassa. Copying from Cassa widens implicitly
            /// (byte 3 becomes int 3), while copying back needs an explicit cast.
            /// </summary>
            public int Sezionale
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
            string tipodocumento;
            public string TipoDocumento
            {
                get
                {
                    return tipodocumento;
                }
                set
                {
                    tipodocumento = value;
                    OnPropertyChanged("TipoDocumento");
                }
            }
            // dati fattura differita
            bool? swrfsingole;
            /// <summary>
            /// Reading .Value while this is null throws InvalidOperationException, so readers
            /// should test HasValue or use GetValueOrDefault().
            /// </summary>
            public bool? swRFSingole
            {
                get
                {
                    return swrfsingole;
                }
                set
                {
                    swrfsingole = value;
                    OnPropertyChanged("swRFSingole");
                }
            }
            DateTime datadocumento;
            /// <summary>
            /// Non-nullable, so an unset date reads DateTime.MinValue.
            /// </summary>
            public DateTime DataDocumento
            {
                get
                {
                    return datadocumento;
                }
                set
                {
                    datadocumento = value;
                    OnPropertyChanged("DataDocumento");
                }
            }
            string numerodocumento;
            /// <summary>
            /// NumeroDocumento is a string here but an int in Cassa, so it must be converted: a
            /// Cassa number 125 becomes "125" through ToString().
            /// </summary>
            public string NumeroDocumento
            {
                get
                {
                    return numerodocumento;
                }
                set
                {
                    numerodocumento = value;
                    OnPropertyChanged("NumeroDocumento");
                }
            }
            string numerofiscale;
            /// <summary>
            /// This NumeroFiscale is separate from the NumeroFiscale on each CassaEsportaConti.
            /// Nothing here keeps the two in agreement.
            /// </summary>
            public string NumeroFiscale
            {
                get
                {
                    return numerofiscale;
                }
                set
                {
                    numerofiscale = value;
                    OnPropertyChanged("NumeroFiscale");
                }
            }
           
            // dati da tabella anagrafica e clifor
            Anagrafica anagrafica;
            /// <summary>
            /// Holds a reference to an Anagrafica. Replacing the object raises a notification, but
            /// changing one of its fields does not, because Anagrafica raises no events.
            /// </summary>
            public Anagrafica Anagrafica
            {
                get
                {
                    return anagrafica;
                }
                set
                {
                    anagrafica = value;
                    OnPropertyChanged("Anagrafica");
                }
            }
            Clifor clifor;
            /// <summary>
            /// Clifor carries its own IdAnagrafica, and nothing here checks that it matches the Id
            /// of the Anagrafica set above.
            /// </summary>
            public Clifor Clifor
            {
                get
                {
                    return clifor;
                }
                set
                {
                    clifor = value;
                    OnPropertyChanged("Clifor");
                }
            }
            string causalecontabile;
            public string CausaleContabile
            {
                get
                {
                    return causalecontabile;
                }
                set
                {
                    causalecontabile = value;
                    OnPropertyChanged("CausaleContabile");
                }
            }
            decimal? totaledocumento;
            /// <summary>
            /// Stored, not derived, so it is not recomputed when ListaConti or ListaIva change.
            /// </summary>
            public decimal? TotaleDocumento
            {
                get
                {
                    return totaledocumento;
                }
                set
                {
                    totaledocumento = value;
                    OnPropertyChanged("TotaleDocumento");
                }
            }
            decimal? importobonus;
            /// <summary>
            /// null and 0 differ here. Lifted decimal arithmetic propagates null, so
            /// TotaleDocumento 100 plus a null ImportoBonus yields null, not 100, unless
            /// GetValueOrDefault() is used.
            /// </summary>
            public decimal? ImportoBonus
            {
                get
                {
                    return importobonus;
                }
                set
                {
                    importobonus = value;
                    OnPropertyChanged("ImportoBonus");
                }
            }
            // multilevel
            ObservableCollection<CassaEsportaConti> listaconti;
            /// <summary>
            /// Each CassaEsportaConti carries its own Ordine. The list keeps insertion order and
            /// nothing here sorts it by Ordine.
            /// </summary>
            public ObservableCollection<CassaEsportaConti> ListaConti
            {
                get
                {
                    return listaconti;
                }
                set
                {
                    listaconti = value;
                    OnPropertyChanged("ListaConti");
                }
            }
            ObservableCollection<CassaEsportaIva> listaiva;
            /// <summary>
            /// Nothing here groups rows by CodiceIva or removes duplicates, so one code may appear
            /// on several rows.
            /// </summary>
            public ObservableCollection<CassaEsportaIva> ListaIva
            {
                get
                {
                    return listaiva;
                }
                set
                {
                    listaiva = value;
                    OnPropertyChanged("ListaIva");
                }
            }

            decimal? importosospeso;
            /// <summary>
            /// Stored alongside ListaIncassi and not derived from the payment rows.
            /// </summary>
            public decimal? ImportoSospeso
            {
                get
                {
                    return importosospeso;
                }
                set
                {
                    importosospeso = value;
                    OnPropertyChanged("ImportoSospeso");
                }
            }
            ObservableCollection<Partiteincassi> listaincassi;
            /// <summary>
            /// Reuses Partiteincassi, the same row type that Partitescadenze.ListaIncassi holds, so
            /// each row here also has a required IdScadenza and an optional IdCassa.
            /// </summary>
            public ObservableCollection<Partiteincassi> ListaIncassi
            {
                get
                {
                    return listaincassi;
                }
                set
                {
                    listaincassi = value;
                    OnPropertyChanged("ListaIncassi");
                }
            }
        }
        /// <summary>
        /// One account line of an export. Dare (debit) and Avere (credit) are separate nullable
        /// amounts, and nothing here enforces that only one is filled or that a document's lines
        /// balance.
        /// </summary>
        public class CassaEsportaConti : ZENRELORModel
        {
            string tipo;
            /// <summary>
            /// Tipo and TipoConto are independent strings, and no code here relates them.
            /// </summary>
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
            long codiceconto;
            /// <summary>
            /// CodiceConto is a long, so a new line reads 0 until set.
            /// </summary>
            public long CodiceConto
            {
                get
                {
                    return codiceconto;
                }
                set
                {
                    codiceconto = value;
                    OnPropertyChanged("CodiceConto");
                }
            }
            string codiceiva;
            public string CodiceIva
            {
                get
                {
                    return codiceiva;
                }
                set
                {
                    codiceiva = value;
                    OnPropertyChanged("CodiceIva");
                }
            }
            decimal? dare;
            /// <summary>
            /// With Dare 122.00 and Avere null, the expression Dare - Avere is null because lifted
            /// arithmetic propagates null. GetValueOrDefault() on both sides gives 122.00.
            /// </summary>
            public decimal? Dare
            {
                get
                {
                    return dare;
                }
                set
                {
                    dare = value;
                    OnPropertyChanged("Dare");
                }
            }
            decimal? avere;
            public decimal? Avere
            {
                get
                {
                    return avere;
                }
                set
                {
                    avere = value;
                    OnPropertyChanged("Avere");
                }
            }
            string codiceappaltocommessa;
            /// <summary>
            /// CodiceAppaltoCommessa, CodiceCantiere and CodiceCentroCosto are optional strings,
            /// and none has a length or format check here.
            /// </summary>
            public string CodiceAppaltoCommessa
            {
                get
                {
                    return codiceappaltocommessa;
                }
                set
                {
                    codiceappaltocommessa = value;
                    OnPropertyChanged("CodiceAppaltoCommessa");
                }
            }
            string codicecantiere;
            public string CodiceCantiere
            {
                get
                {
                    return codicecantiere;
                }
                set
                {
                    codicecantiere = value;
                    OnPropertyChanged("CodiceCantiere");
                }
            }
            string codicecentrocosto;
            public string CodiceCentroCosto
            {
                get
                {
                    return codicecentrocosto;
                }
                set
                {
                    codicecentrocosto = value;
                    OnPropertyChanged("CodiceCentroCosto");
                }
            }
            string tipoconto;
            public string TipoConto
            {
                get
                {
                    return tipoconto;
                }
                set
                {
                    tipoconto = value;
                    OnPropertyChanged("TipoConto");
                }
            }
            decimal? imponibile;
            /// <summary>
            /// Imponibile and Imposta on an account line are stored values that are not checked
            /// against the CassaEsportaIva rows of the same document.
            /// </summary>
            public decimal? Imponibile
            {
                get
                {
                    return imponibile;
                }
                set
                {
                    imponibile = value;
                    OnPropertyChanged("Imponibile");
                }
            }
            decimal? imposta;
            public decimal? Imposta
            {
                get
                {
                    return imposta;
                }
                set
                {
                    imposta = value;
                    OnPropertyChanged("Imposta");
                }
            }
            int ordine;
            /// <summary>
            /// Ordine is non-nullable, so lines left unset all share 0.
            /// </summary>
            public int Ordine
            {
                get
                {
                    return ordine;
                }
                set
                {
                    ordine = value;
                    OnPropertyChanged("Ordine");
                }
            }
            bool? swomaggio;
            public bool? swOmaggio
            {
                get
                {
                    return swomaggio;
                }
                set
                {
                    swomaggio = value;
                    OnPropertyChanged("swOmaggio");
                }
            }

            string numerofiscale;
            public string NumeroFiscale
            {
                get
                {
                    return numerofiscale;
                }
                set
                {
                    numerofiscale = value;
                    OnPropertyChanged("NumeroFiscale");
                }
            }

        }
        /// <summary>
        /// One VAT line of an export. Imponibile is non-nullable and reads 0 when unset, while
        /// Imposta and swOmaggio may stay null. Its four fields have the same names and types as in
        /// Cassaiva, so they can be copied across one to one.
        /// </summary>
        public class CassaEsportaIva : ZENRELORModel
        {
            string codiceiva;
            public string CodiceIva
            {
                get
                {
                    return codiceiva;
                }
                set
                {
                    codiceiva = value;
                    OnPropertyChanged("CodiceIva");
                }
            }
            decimal imponibile;
            public decimal Imponibile
            {
                get
                {
                    return imponibile;
                }
                set
                {
                    imponibile = value;
                    OnPropertyChanged("Imponibile");
                }
            }
            decimal? imposta;
            public decimal? Imposta
            {
                get
                {
                    return imposta;
                }
                set
                {
                    imposta = value;
                    OnPropertyChanged("Imposta");
                }
            }
            bool? swomaggio;
            public bool? swOmaggio
            {
                get
                {
                    return swomaggio;
                }
                set
                {
                    swomaggio = value;
                    OnPropertyChanged("swOmaggio");
                }
            }

        }
        /// <summary>
        /// Open item (ledger entry) for a customer or supplier. NettoPagare, Srenrilor and DaSaldare
        /// are plain values and nothing here keeps them consistent. For example, 100 to pay with 40
        /// settled is only valid if DaSaldare is set to 60 by the caller.
        /// </summary>
        public class Partite
        {
            public int Id { get; set; }
            public int IdAziendaAttivita { get; set; }
            /// <summary>
            /// IdClifor is required and reads 0 when unset, while IdCassa, IdMovimentimagazzino and
            /// IdPrimaNota can each be left null.
            /// </summary>
            public int IdClifor { get; set; }
            public string Tipo { get; set; }
            public DateTime DataDocumento { get; set; }
            /// <summary>
            /// NumeroDocumento is a string, as in CassaEsporta, not the int used by Cassa.
            /// </summary>
            public string NumeroDocumento { get; set; }
            public string Descrizione { get; set; }
            public decimal Importo { get; set; }
            public decimal? ScontoCassa { get; set; }
            public int? IdCassa { get; set; }

            public int? IdMovimentimagazzino { get; set; }
            public int? IdPrimaNota { get; set; }

            public string TipoPagamento { get; set; }

            public DateTime? DataDecorrenzaScadenze { get; set; }
            /// <summary>
            /// ListaScadenze starts null, and DataDecorrenzaScadenze may be null. Nothing here
            /// generates instalments from either value.
            /// </summary>
            public ObservableCollection<Partitescadenze> ListaScadenze { get; set; }

            public decimal NettoPagare { get; set; }
            public decimal Srenrilor { get; set; }
            public decimal DaSaldare { get; set; }
        }
        /// <summary>
        /// Instalment of an open item. Bridator payments are in ListaIncassi, and the settled and
        /// remaining totals are plain values the caller must keep in step.
        /// </summary>
        public class Partitescadenze
        {
            public int Id { get; set; }
            /// <summary>
            /// IdPartite is the parent Partite key, and nothing here checks it against the Id of
            /// the owning Partite.
            /// </summary>
            public int IdPartite { get; set; }
            public DateTime Data { get; set; }
            public string Descrizione { get; set; }
            public decimal Importo { get; set; }
            public int? IdEffetto { get; set; }
            /// <summary>
            /// swInsoluta, IdNuovaScadenzaInsoluto and IdPrimaNotaInsoluto are independent nullable
            /// values, and setting the flag does not fill the two ids.
            /// </summary>
            public bool? swInsoluta { get; set; }
            public int? IdNuovaScadenzaInsoluto { get; set; }
            public int? IdPrimaNotaInsoluto { get; set; }
            public int? IdAltroDB { get; set; }

            public ObservableCollection<Partiteincassi> ListaIncassi { get; set; }

            public decimal Srenrilor { get; set; }
            public decimal DaSaldare { get; set; }

            /// <summary>
            /// MessaggioErrore is a plain string that nothing in this file reads or sets.
            /// </summary>
            public string MessaggioErrore { get; set; }

            public DateTime? DataUltimaOperazione { get; set; }
        }
        /// <summary>
        /// One payment row. IdScadenza is required, and Abbuono is a separate nullable amount that
        /// is not folded into Importo.
        /// </summary>
        public class Partiteincassi
        {
            public int Id { get; set; }
            public int IdScadenza { get; set; }
            public DateTime Data { get; set; }
            public string Descrizione { get; set; }
            public string Tipo { get; set; }
            public decimal Importo { get; set; }
            public decimal? Abbuono { get; set; }
            public int? IdPrimaNotaConti { get; set; }
            public int? IdCassa { get; set; }
            public int? ProtocolloIvaIvaperCassa { get; set; }
        }
        /// <summary>
        /// Registry record with no logic. Every field except Id is a string or nullable, so a new
        /// instance holds nulls and Id 0.
        /// </summary>
        public class Anagrafica
        {
            public int Id { get; set; }
            public string RicercaBreve { get; set; }
            public string TipoSoggetto { get; set; }
            public string Cognome { get; set; }
            public string Nome { get; set; }
            public string RagionprineVane { get; set; }
            public string DescrizioneInterna { get; set; }
            /// <summary>
            /// CodiceFiscale, PartitaIva and their foreign counterparts further down are
            /// independent strings with no format check here.
            /// </summary>
            public string CodiceFiscale { get; set; }
            public string PartitaIva { get; set; }

            public string Sesso { get; set; }
            public DateTime? DataNascita { get; set; }
            public string LuogoNascita { get; set; }
            public int? TipologiaIndirizzoLegale { get; set; }
            public string IndirizzoLegale { get; set; }
            public string NumeroCivicoLegale { get; set; }
            public string ComuneLegale { get; set; }
            public string LocalitaLegale { get; set; }
            public string CapLegale { get; set; }
            public string CodiceFiscaleEstero { get; set; }
            public string CodiceIvaEstero { get; set; }
            public string StatoFederato { get; set; }
            public DateTime? DataCambioLegale { get; set; }

            public string NumeroTelefono1 { get; set; }
            public string NumeroTelefono2 { get; set; }
            public string NumeroTelefono3 { get; set; }
            public string NumeroFax { get; set; }
            public string NumeroCellulare { get; set; }
            public DateTime? DataCambioDomicilio { get; set; }
            public string IndirizzoDomicilio { get; set; }
            public string ComuneDomicilio { get; set; }
            /// <summary>
            /// CapDomicilio is an int? while CapLegale is a string, so moving a value between the
            /// two postal codes needs a conversion.
            /// </summary>
            public int? CapDomicilio { get; set; }
            public string TelefonoDomicilio { get; set; }

            public string IndirizzoEmail { get; set; }
            public string SitoInternet { get; set; }
            public string Annotazioni { get; set; }
            public string StatoCivile { get; set; }
            public string TitoloStudio { get; set; }
            public bool? swInabile { get; set; }
            public DateTime? DataInabilita { get; set; }
            public string CodiceAttoInabilita { get; set; }
            public int? IdTipoIncasso { get; set; }

            public string TipoDocumentoEC { get; set; }
            public string NumeroDocumentoEC { get; set; }
            public string TipoPermessoEC { get; set; }
            public DateTime? ScadenzaPermessoEC { get; set; }
            public string Cittadinanza { get; set; }

            public string CodiceSia { get; set; }

            // varie
            public int? IdTipologieRisorse { get; set; }
            public int? IdCtrHotel { get; set; }
            public int? IdAgenziaHotel { get; set; }
            public string DocumentoTipo { get; set; }
            public string DocumentoNumero { get; set; }
            public DateTime? DocumentoData { get; set; }
            public string DocumentoLuogoRilascio { get; set; }
            public string Titolo { get; set; }
            public string IntestaCorrispondenza { get; set; }
            public string Veicolo { get; set; }
            public string VeicoloTarga { get; set; }

            public string CCIntestatario { get; set; }
            public string CCNumero { get; set; }
            public string CCCvv { get; set; }
            /// <summary>
            /// Expiry month and year are held as separate numbers, and nothing here checks that the
            /// month lies in 1..12.
            /// </summary>
            public byte? CCScadenzaMese { get; set; }
            public short? CCScadenzaAnno { get; set; }
            public bool? swConsensoMessaggi { get; set; }
            public bool? swConsensoMarketing { get; set; }
            public int? IdArrangiamento { get; set; }
            public string CodicePaeseEstero { get; set; }
            public string IdentificativoFiscaleEstero { get; set; }
            public string QuesturaDocumentoEC { get; set; }
            public string IndirizzoEmailPEC { get; set; }
        }
        /// <summary>
        /// Customer or supplier record linked to an Anagrafica through IdAnagrafica. Every field
        /// except Id, IdAnagrafica and Codice is a string or nullable.
        /// </summary>
        public class Clifor
        {
            public int Id { get; set; }
            public int IdAnagrafica { get; set; }
            public int Codice { get; set; }
            public string CondizionePagamento { get; set; }
            public string Iban { get; set; }
            public string Bic { get; set; }
            public string TipologiaRid { get; set; }
            public string Zona { get; set; }
            public short? IdSettoreAttivita { get; set; }
            public string EsenzioneIva { get; set; }
            /// <summary>
            /// InizioEsenzioneIva and FineEsenzioneIva are independent, and nothing here checks
            /// that the start precedes the end.
            /// </summary>
            public DateTime? InizioEsenzioneIva { get; set; }
            public DateTime? FineEsenzioneIva { get; set; }
            public string NumeroEsenzioneIva { get; set; }
            public DateTime? DataEsenzioneIva { get; set; }
            public string ProtocolloEsenzioneIva { get; set; }
            public int? IdSottocontoCosto { get; set; }
            public int? IdSottocontoRicavo { get; set; }
            public string TipoBlackList { get; set; }
            public string ControlloSaldo { get; set; }
            public string TipoInsoluto { get; set; }
            public decimal? TotaleInsoluti { get; set; }
            public byte? Numeroinsoluti { get; set; }
            public int? IdClienteContabilizzazioneFatture { get; set; }
            public int? IdClienteFatturaGiroTre { get; set; }
            public string GestioneFido { get; set; }
            public decimal? ImportoFido { get; set; }
            public int? IdListinoVendita { get; set; }
            public decimal? ScontoFisso { get; set; }
            public int? IdTipoPorto { get; set; }
            public int? IdTipoSpedizione { get; set; }
            public bool? swCalcoloSpeseFattura { get; set; }
            public bool? swRaggruppamentoDDT { get; set; }
            public bool? swRaggruppamentoOrdini { get; set; }
            public bool? swRaggruppamentoEffetti { get; set; }
            public bool? swRaggruppamentoDestinazioni { get; set; }
            public bool? swIndirizzoRibaResidenza { get; set; }
            public byte? NumeroCopieFatture { get; set; }
            public string AvvisoEmissioneDocumenti { get; set; }

            /// <summary>
            /// The fito, accise and htl prefixes group fields by area, and all of these fields are
            /// optional.
            /// </summary>
            public int? fitoNumeroAutorizzazione { get; set; }
            public DateTime? fitoDataAutorizzazione { get; set; }
            public string fitoEnteAutorizzazione { get; set; }
            public string acciseStatoProvenienzaDestinazione { get; set; }
            public int? acciseTipoOperatore { get; set; }
            public string acciseCodice { get; set; }
            public int? htlTipoCliente { get; set; }
            public int? htlTipoRapporto { get; set; }
            public bool? htlswDocumentoRF { get; set; }
            public int? htlIdCtrHotel { get; set; }
            public decimal? htlCommissione { get; set; }
            public decimal? htlCommissioneQuotaFissa { get; set; }
            public string htlCodiceIva { get; set; }
            public string htlColoreTableau { get; set; }
            public bool? htlswTassaSoggiorno { get; set; }
            public int? htlCanale { get; set; }
            public int? IdVettore { get; set; }
            public bool? swSchedaRiepilogativa { get; set; }
            public bool? swSpesometro { get; set; }
            public bool? swSplitPayment { get; set; }
            public bool? swInvioDatiFatture { get; set; }
            public bool? swEscludiFE { get; set; }
        }

    }
}
