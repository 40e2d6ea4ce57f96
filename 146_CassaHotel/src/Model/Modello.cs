/*
 * Declares two data classes made only of backing fields and property pairs, Clifor and Codiciiva,
 * both deriving from ZENRELORModel. Each setter writes its field first and then calls
 * OnPropertyChanged with the property name as a string literal, so anything reading the property
 * during that call already sees the new value. Clifor refers to a
 * GestioneAnagrafica.Model.Anagrafica object. Codiciiva decorates several properties with
 * LunghezzaMax, CifreIntere and CifreDecimali attributes, and its setters never compare values
 * against those attribute arguments. No method computes anything, so no call order is required.
 */
using System;
using Libreria;

namespace CassaHotel.Model
{
    /// <summary>
    /// Customer or supplier master record bound to the user interface. Every setter stores the
    /// value and then raises a change notification without checking whether the value changed, so
    /// assigning the same value still refreshes the bindings. Nullable properties use null for "not
    /// set", and no setter validates or normalises bridator input.
    /// </summary>
    public class Clifor : ZENRELORModel
    {
        /// <summary>
        /// Id, IdAnagrafica and Codice are non-nullable ints, so an instance never filled from data
        /// reports 0 for each. Code that treats 0 as "missing" depends on that default, since null
        /// is impossible here.
        /// </summary>
        private int _Id;
        public int Id
        {
            get
            {
                return _Id;
            }
            set
            {
                _Id = value;
                // The literal "Id" must match the property name exactly. If the property is
                // renamed without editing the string, OnPropertyChanged receives a name that no
                // longer exists. ContiDifferiti uses nameof, which follows renames.
                OnPropertyChanged("Id");
            }
        }
        /// <summary>
        /// IdAnagrafica and the Anagrafica reference at the end of the class are set independently.
        /// Assigning one never changes the other, so code that swaps the Anagrafica object must set
        /// this id itself if the two should agree.
        /// </summary>
        private int _IdAnagrafica;
        public int IdAnagrafica
        {
            get
            {
                return _IdAnagrafica;
            }
            set
            {
                _IdAnagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }
        private int _Codice;
        public int Codice
        {
            get
            {
                return _Codice;
            }
            set
            {
                _Codice = value;
                OnPropertyChanged("Codice");
            }
        }
        /// <summary>
        /// CondizionePagamento, Iban, Bic, TipologiaRid and Zona keep null and an empty string as
        /// distinct values. A "blank" test should use string.IsNullOrEmpty rather than a comparison
        /// with null alone.
        /// </summary>
        private string _CondizionePagamento;
        public string CondizionePagamento
        {
            get
            {
                return _CondizionePagamento;
            }
            set
            {
                _CondizionePagamento = value;
                OnPropertyChanged("CondizionePagamento");
            }
        }
        private string _Iban;
        public string Iban
        {
            get
            {
                return _Iban;
            }
            set
            {
                _Iban = value;
                OnPropertyChanged("Iban");
            }
        }
        private string _Bic;
        public string Bic
        {
            get
            {
                return _Bic;
            }
            set
            {
                _Bic = value;
                OnPropertyChanged("Bic");
            }
        }
        private string _TipologiaRid;
        public string TipologiaRid
        {
            get
            {
                return _TipologiaRid;
            }
            set
            {
                _TipologiaRid = value;
                OnPropertyChanged("TipologiaRid");
            }
        }
        private string _Zona;
        public string Zona
        {
            get
            {
                return _Zona;
            }
            set
            {
                _Zona = value;
                OnPropertyChanged("Zona");
            }
        }
        /// <summary>
        /// IdSettoreAttivita is short?, so only -32768 to 32767 or null fit. An int must be cast
        /// explicitly, and an unchecked cast of 40000 yields -25536.
        /// </summary>
        private short? _IdSettoreAttivita;
        public short? IdSettoreAttivita
        {
            get
            {
                return _IdSettoreAttivita;
            }
            set
            {
                _IdSettoreAttivita = value;
                OnPropertyChanged("IdSettoreAttivita");
            }
        }
        private string _EsenzioneIva;
        public string EsenzioneIva
        {
            get
            {
                return _EsenzioneIva;
            }
            set
            {
                _EsenzioneIva = value;
                OnPropertyChanged("EsenzioneIva");
            }
        }
        /// <summary>
        /// InizioEsenzioneIva and FineEsenzioneIva are assigned separately with no ordering check,
        /// so Inizio may be later than Fine. A test of whether a date lies in the range must handle
        /// that case and also a null at either end.
        /// </summary>
        private DateTime? _InizioEsenzioneIva;
        public DateTime? InizioEsenzioneIva
        {
            get
            {
                return _InizioEsenzioneIva;
            }
            set
            {
                _InizioEsenzioneIva = value;
                OnPropertyChanged("InizioEsenzioneIva");
            }
        }
        private DateTime? _FineEsenzioneIva;
        public DateTime? FineEsenzioneIva
        {
            get
            {
                return _FineEsenzioneIva;
            }
            set
            {
                _FineEsenzioneIva = value;
                OnPropertyChanged("FineEsenzioneIva");
            }
        }
        private string _NumeroEsenzioneIva;
        public string NumeroEsenzioneIva
        {
            get
            {
                return _NumeroEsenzioneIva;
            }
            set
            {
                _NumeroEsenzioneIva = value;
                OnPropertyChanged("NumeroEsenzioneIva");
            }
        }
        /// <summary>
        /// DataEsenzioneIva is a third nullable date. No code here links it to the Inizio/Fine pair
        /// or copies it to them.
        /// </summary>
        private DateTime? _DataEsenzioneIva;
        public DateTime? DataEsenzioneIva
        {
            get
            {
                return _DataEsenzioneIva;
            }
            set
            {
                _DataEsenzioneIva = value;
                OnPropertyChanged("DataEsenzioneIva");
            }
        }
        private string _ProtocolloEsenzioneIva;
        public string ProtocolloEsenzioneIva
        {
            get
            {
                return _ProtocolloEsenzioneIva;
            }
            set
            {
                _ProtocolloEsenzioneIva = value;
                OnPropertyChanged("ProtocolloEsenzioneIva");
            }
        }
        /// <summary>
        /// IdSottocontoCosto and IdSottocontoRicavo are independent nullable ids. Because null
        /// differs from 0, use HasValue, not a comparison with 0, to tell whether one was assigned.
        /// </summary>
        private int? _IdSottocontoCosto;
        public int? IdSottocontoCosto
        {
            get
            {
                return _IdSottocontoCosto;
            }
            set
            {
                _IdSottocontoCosto = value;
                OnPropertyChanged("IdSottocontoCosto");
            }
        }
        private int? _IdSottocontoRicavo;
        public int? IdSottocontoRicavo
        {
            get
            {
                return _IdSottocontoRicavo;
            }
            set
            {
                _IdSottocontoRicavo = value;
                OnPropertyChanged("IdSottocontoRicavo");
            }
        }
        /// <summary>
        /// TipoBlackList, ControlloSaldo and TipoInsoluto are free strings. No fixed code set is
        /// enforced here, so any comparison against expected codes must allow null and unexpected
        /// text.
        /// </summary>
        private string _TipoBlackList;
        public string TipoBlackList
        {
            get
            {
                return _TipoBlackList;
            }
            set
            {
                _TipoBlackList = value;
                OnPropertyChanged("TipoBlackList");
            }
        }
        private string _ControlloSaldo;
        public string ControlloSaldo
        {
            get
            {
                return _ControlloSaldo;
            }
            set
            {
                _ControlloSaldo = value;
                OnPropertyChanged("ControlloSaldo");
            }
        }
        private string _TipoInsoluto;
        public string TipoInsoluto
        {
            get
            {
                return _TipoInsoluto;
            }
            set
            {
                _TipoInsoluto = value;
                OnPropertyChanged("TipoInsoluto");
            }
        }
        /// <summary>
        /// TotaleInsoluti and Numeroinsoluti are not linked. A nonzero total with a null count, or
        /// the reverse, can be stored. Numeroinsoluti is byte?, so the count tops out at 255.
        /// </summary>
        private decimal? _TotaleInsoluti;
        public decimal? TotaleInsoluti
        {
            get
            {
                return _TotaleInsoluti;
            }
            set
            {
                _TotaleInsoluti = value;
                OnPropertyChanged("TotaleInsoluti");
            }
        }
        private byte? _Numeroinsoluti;
        public byte? Numeroinsoluti
        {
            get
            {
                return _Numeroinsoluti;
            }
            set
            {
                _Numeroinsoluti = value;
                OnPropertyChanged("Numeroinsoluti");
            }
        }
        /// <summary>
        /// IdClienteContabilizzazioneFatture and IdClienteFatturaGiroTre hold only int? ids, not
        /// Clifor objects. This class loads nothing for them.
        /// </summary>
        private int? _IdClienteContabilizzazioneFatture;
        public int? IdClienteContabilizzazioneFatture
        {
            get
            {
                return _IdClienteContabilizzazioneFatture;
            }
            set
            {
                _IdClienteContabilizzazioneFatture = value;
                OnPropertyChanged("IdClienteContabilizzazioneFatture");
            }
        }
        private int? _IdClienteFatturaGiroTre;
        public int? IdClienteFatturaGiroTre
        {
            get
            {
                return _IdClienteFatturaGiroTre;
            }
            set
            {
                _IdClienteFatturaGiroTre = value;
                OnPropertyChanged("IdClienteFatturaGiroTre");
            }
        }
        /// <summary>
        /// GestioneFido (a string) and ImportoFido (a decimal?) are stored apart. The amount does
        /// not depend on the string, so ImportoFido can hold a value whatever GestioneFido
        /// contains.
        /// </summary>
        private string _GestioneFido;
        public string GestioneFido
        {
            get
            {
                return _GestioneFido;
            }
            set
            {
                _GestioneFido = value;
                OnPropertyChanged("GestioneFido");
            }
        }
        private decimal? _ImportoFido;
        public decimal? ImportoFido
        {
            get
            {
                return _ImportoFido;
            }
            set
            {
                _ImportoFido = value;
                OnPropertyChanged("ImportoFido");
            }
        }
        /// <summary>
        /// IdListinoVendita, IdTipoPorto and IdTipoSpedizione are int? ids with no object
        /// references beside them.
        /// </summary>
        private int? _IdListinoVendita;
        public int? IdListinoVendita
        {
            get
            {
                return _IdListinoVendita;
            }
            set
            {
                _IdListinoVendita = value;
                OnPropertyChanged("IdListinoVendita");
            }
        }
        /// <summary>
        /// ScontoFisso accepts any decimal, including negatives, or null. No range is applied on
        /// assignment.
        /// </summary>
        private decimal? _ScontoFisso;
        public decimal? ScontoFisso
        {
            get
            {
                return _ScontoFisso;
            }
            set
            {
                _ScontoFisso = value;
                OnPropertyChanged("ScontoFisso");
            }
        }
        private int? _IdTipoPorto;
        public int? IdTipoPorto
        {
            get
            {
                return _IdTipoPorto;
            }
            set
            {
                _IdTipoPorto = value;
                OnPropertyChanged("IdTipoPorto");
            }
        }
        private int? _IdTipoSpedizione;
        public int? IdTipoSpedizione
        {
            get
            {
                return _IdTipoSpedizione;
            }
            set
            {
                _IdTipoSpedizione = value;
                OnPropertyChanged("IdTipoSpedizione");
            }
        }
        /// <summary>
        /// The sw-prefixed flags, including htlswDocumentoRF and swSplitPayment below, are bool?,
        /// so each has three states. GetValueOrDefault() maps null to false, and a test like flag
        /// == true is false for null.
        /// </summary>
        private bool? _swCalcoloSpeseFattura;
        public bool? swCalcoloSpeseFattura
        {
            get
            {
                return _swCalcoloSpeseFattura;
            }
            set
            {
                _swCalcoloSpeseFattura = value;
                OnPropertyChanged("swCalcoloSpeseFattura");
            }
        }
        private bool? _swRaggruppamentoDDT;
        public bool? swRaggruppamentoDDT
        {
            get
            {
                return _swRaggruppamentoDDT;
            }
            set
            {
                _swRaggruppamentoDDT = value;
                OnPropertyChanged("swRaggruppamentoDDT");
            }
        }
        private bool? _swRaggruppamentoOrdini;
        public bool? swRaggruppamentoOrdini
        {
            get
            {
                return _swRaggruppamentoOrdini;
            }
            set
            {
                _swRaggruppamentoOrdini = value;
                OnPropertyChanged("swRaggruppamentoOrdini");
            }
        }
        private bool? _swRaggruppamentoEffetti;
        public bool? swRaggruppamentoEffetti
        {
            get
            {
                return _swRaggruppamentoEffetti;
            }
            set
            {
                _swRaggruppamentoEffetti = value;
                OnPropertyChanged("swRaggruppamentoEffetti");
            }
        }
        private bool? _swRaggruppamentoDestinazioni;
        public bool? swRaggruppamentoDestinazioni
        {
            get
            {
                return _swRaggruppamentoDestinazioni;
            }
            set
            {
                _swRaggruppamentoDestinazioni = value;
                OnPropertyChanged("swRaggruppamentoDestinazioni");
            }
        }
        private bool? _swIndirizzoRibaResidenza;
        public bool? swIndirizzoRibaResidenza
        {
            get
            {
                return _swIndirizzoRibaResidenza;
            }
            set
            {
                _swIndirizzoRibaResidenza = value;
                OnPropertyChanged("swIndirizzoRibaResidenza");
            }
        }
        /// <summary>
        /// NumeroCopieFatture is byte?, so it holds 0 to 255 or null. Zero and null stay distinct,
        /// and this class gives neither a special meaning.
        /// </summary>
        private byte? _NumeroCopieFatture;
        public byte? NumeroCopieFatture
        {
            get
            {
                return _NumeroCopieFatture;
            }
            set
            {
                _NumeroCopieFatture = value;
                OnPropertyChanged("NumeroCopieFatture");
            }
        }
        private string _AvvisoEmissioneDocumenti;
        public string AvvisoEmissioneDocumenti
        {
            get
            {
                return _AvvisoEmissioneDocumenti;
            }
            set
            {
                _AvvisoEmissioneDocumenti = value;
                OnPropertyChanged("AvvisoEmissioneDocumenti");
            }
        }
        /// <summary>
        /// Because fitoNumeroAutorizzazione is int?, leading zeros are lost. Text such as "0123"
        /// parsed into it is stored as 123.
        /// </summary>
        private int? _fitoNumeroAutorizzazione;
        public int? fitoNumeroAutorizzazione
        {
            get
            {
                return _fitoNumeroAutorizzazione;
            }
            set
            {
                _fitoNumeroAutorizzazione = value;
                OnPropertyChanged("fitoNumeroAutorizzazione");
            }
        }
        private DateTime? _fitoDataAutorizzazione;
        public DateTime? fitoDataAutorizzazione
        {
            get
            {
                return _fitoDataAutorizzazione;
            }
            set
            {
                _fitoDataAutorizzazione = value;
                OnPropertyChanged("fitoDataAutorizzazione");
            }
        }
        private string _fitoEnteAutorizzazione;
        public string fitoEnteAutorizzazione
        {
            get
            {
                return _fitoEnteAutorizzazione;
            }
            set
            {
                _fitoEnteAutorizzazione = value;
                OnPropertyChanged("fitoEnteAutorizzazione");
            }
        }
        private string _fitoDestinazione;
        public string fitoDestinazione
        {
            get
            {
                return _fitoDestinazione;
            }
            set
            {
                _fitoDestinazione = value;
                OnPropertyChanged("fitoDestinazione");
            }
        }
        /// <summary>
        /// fitoTipoAcquirente is a byte? code with no enum or list of allowed values here, so any 0
        /// to 255 or null is stored.
        /// </summary>
        private byte? _fitoTipoAcquirente;
        public byte? fitoTipoAcquirente
        {
            get
            {
                return _fitoTipoAcquirente;
            }
            set
            {
                _fitoTipoAcquirente = value;
                OnPropertyChanged("fitoTipoAcquirente");
            }
        }
        /// <summary>
        /// acciseStatoProvenienzaDestinazione and acciseCodice are strings, while
        /// acciseTipoOperatore is int?. All three are set independently, with no cross-check.
        /// </summary>
        private string _acciseStatoProvenienzaDestinazione;
        public string acciseStatoProvenienzaDestinazione
        {
            get
            {
                return _acciseStatoProvenienzaDestinazione;
            }
            set
            {
                _acciseStatoProvenienzaDestinazione = value;
                OnPropertyChanged("acciseStatoProvenienzaDestinazione");
            }
        }
        private int? _acciseTipoOperatore;
        public int? acciseTipoOperatore
        {
            get
            {
                return _acciseTipoOperatore;
            }
            set
            {
                _acciseTipoOperatore = value;
                OnPropertyChanged("acciseTipoOperatore");
            }
        }
        private string _acciseCodice;
        public string acciseCodice
        {
            get
            {
                return _acciseCodice;
            }
            set
            {
                _acciseCodice = value;
                OnPropertyChanged("acciseCodice");
            }
        }
        /// <summary>
        /// htlTipoCliente and htlTipoRapporto are int? codes with no enum or range attached, so any
        /// int is accepted.
        /// </summary>
        private int? _htlTipoCliente;
        public int? htlTipoCliente
        {
            get
            {
                return _htlTipoCliente;
            }
            set
            {
                _htlTipoCliente = value;
                OnPropertyChanged("htlTipoCliente");
            }
        }
        private int? _htlTipoRapporto;
        public int? htlTipoRapporto
        {
            get
            {
                return _htlTipoRapporto;
            }
            set
            {
                _htlTipoRapporto = value;
                OnPropertyChanged("htlTipoRapporto");
            }
        }
        private bool? _htlswDocumentoRF;
        public bool? htlswDocumentoRF
        {
            get
            {
                return _htlswDocumentoRF;
            }
            set
            {
                _htlswDocumentoRF = value;
                OnPropertyChanged("htlswDocumentoRF");
            }
        }
        private int? _htlIdCtrHotel;
        public int? htlIdCtrHotel
        {
            get
            {
                return _htlIdCtrHotel;
            }
            set
            {
                _htlIdCtrHotel = value;
                OnPropertyChanged("htlIdCtrHotel");
            }
        }
        /// <summary>
        /// htlCommissione and htlCommissioneQuotaFissa are separate decimal? values that nothing
        /// here combines. A caller adding them must treat null as absent, because null + 5m
        /// evaluates to null under lifted arithmetic.
        /// </summary>
        private decimal? _htlCommissione;
        public decimal? htlCommissione
        {
            get
            {
                return _htlCommissione;
            }
            set
            {
                _htlCommissione = value;
                OnPropertyChanged("htlCommissione");
            }
        }
        private decimal? _htlCommissioneQuotaFissa;
        public decimal? htlCommissioneQuotaFissa
        {
            get
            {
                return _htlCommissioneQuotaFissa;
            }
            set
            {
                _htlCommissioneQuotaFissa = value;
                OnPropertyChanged("htlCommissioneQuotaFissa");
            }
        }
        /// <summary>
        /// htlCodiceIva is a plain string, not a Codiciiva reference. Any match against
        /// Codiciiva.Codice is by string value only, and ordinary string equality is
        /// case-sensitive.
        /// </summary>
        private string _htlCodiceIva;
        public string htlCodiceIva
        {
            get
            {
                return _htlCodiceIva;
            }
            set
            {
                _htlCodiceIva = value;
                OnPropertyChanged("htlCodiceIva");
            }
        }
        /// <summary>
        /// htlColoreTableau is stored unvalidated, so any conversion of it must cope with null,
        /// empty or unparseable text.
        /// </summary>
        private string _htlColoreTableau;
        public string htlColoreTableau
        {
            get
            {
                return _htlColoreTableau;
            }
            set
            {
                _htlColoreTableau = value;
                OnPropertyChanged("htlColoreTableau");
            }
        }
        private bool? _swSplitPayment;
        public bool? swSplitPayment
        {
            get
            {
                return _swSplitPayment;
            }
            set
            {
                _swSplitPayment = value;
                OnPropertyChanged("swSplitPayment");
            }
        }
        /// <summary>
        /// htlIdTipiIncassi is an int? id with no object reference alongside it.
        /// </summary>
        private int? _htlIdTipiIncassi;
        public int? htlIdTipiIncassi
        {
            get
            {
                return _htlIdTipiIncassi;
            }
            set
            {
                _htlIdTipiIncassi = value;
                OnPropertyChanged("htlIdTipiIncassi");
            }
        }
        /// <summary>
        /// htlAccomodationCode and htlSapVendorNumber are strings, so leading zeros and letters
        /// survive, unlike the int? ids in this class.
        /// </summary>
        private string _htlAccomodationCode;
        public string htlAccomodationCode
        {
            get
            {
                return _htlAccomodationCode;
            }
            set
            {
                _htlAccomodationCode = value;
                OnPropertyChanged("htlAccomodationCode");
            }
        }
        private string _htlSapVendorNumber;
        public string htlSapVendorNumber
        {
            get
            {
                return _htlSapVendorNumber;
            }
            set
            {
                _htlSapVendorNumber = value;
                OnPropertyChanged("htlSapVendorNumber");
            }
        }
        /// <summary>
        /// The flag and bridator type string are set independently, so a type can remain stored while
        /// the flag is false or null.
        /// </summary>
        private bool? _htlswInvoiceJet2;
        public bool? htlswInvoiceJet2
        {
            get
            {
                return _htlswInvoiceJet2;
            }
            set
            {
                _htlswInvoiceJet2 = value;
                OnPropertyChanged("htlswInvoiceJet2");
            }
        }
        private string _htlTipoInvoiceJet2;
        public string htlTipoInvoiceJet2
        {
            get
            {
                return _htlTipoInvoiceJet2;
            }
            set
            {
                _htlTipoInvoiceJet2 = value;
                OnPropertyChanged("htlTipoInvoiceJet2");
            }
        }
        /// <summary>
        /// IdRappresentanteFiscale is only an int? id. This class holds no object for it.
        /// </summary>
        private int? _IdRappresentanteFiscale;
        public int? IdRappresentanteFiscale
        {
            get
            {
                return _IdRappresentanteFiscale;
            }
            set
            {
                _IdRappresentanteFiscale = value;
                OnPropertyChanged("IdRappresentanteFiscale");
            }
        }
        private string _RagionprineVane;
        public string RagionprineVane
        {
            get
            {
                return _RagionprineVane;
            }
            set
            {
                _RagionprineVane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }
        
        /// <summary>
        /// The setter stores a reference, not a copy. Edits to the referenced Anagrafica's own
        /// properties never pass through here, so OnPropertyChanged("Anagrafica") fires only when a
        /// different object or null is assigned.
        /// </summary>
        private GestioneAnagrafica.Model.Anagrafica _Anagrafica;
        public GestioneAnagrafica.Model.Anagrafica Anagrafica
        {
            get
            {
                return _Anagrafica;
            }
            set
            {
                _Anagrafica = value;
                OnPropertyChanged("Anagrafica");
            }
        }
    }

    /// <summary>
    /// Codiciiva holds a code, a description, a rate and many flags and codes. The values in memory
    /// can exceed the limits given in their attributes, because every setter stores what it
    /// receives.
    /// </summary>
    public class Codiciiva : ZENRELORModel
    {
        
        private string _Codice;
        /// <summary>
        /// LunghezzaMax(10) attaches the number 10 to Codice. Like ArticoloEsenzione with 25 and
        /// Descrizione with 50, the setter never measures the string against that number.
        /// </summary>
        [LunghezzaMax(10)]
        public string Codice
        {
            get
            {
                return _Codice;
            }
            set
            {
                _Codice = value;
                OnPropertyChanged("Codice");
            }
        }
        private string _Descrizione;
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get
            {
                return _Descrizione;
            }
            set
            {
                _Descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        private decimal? _Aliquota;
        /// <summary>
        /// Aliquota carries CifreIntere(2) and CifreDecimali(2), while IvaIndetraibile and
        /// CostoIndetraibile carry CifreIntere(3). The setters neither round nor truncate, so
        /// 22.555m is stored with all three decimals.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? Aliquota
        {
            get
            {
                return _Aliquota;
            }
            set
            {
                _Aliquota = value;
                OnPropertyChanged("Aliquota");
            }
        }
        private string _ArticoloEsenzione;
        [LunghezzaMax(25)]
        public string ArticoloEsenzione
        {
            get
            {
                return _ArticoloEsenzione;
            }
            set
            {
                _ArticoloEsenzione = value;
                OnPropertyChanged("ArticoloEsenzione");
            }
        }
        private decimal? _IvaIndetraibile;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? IvaIndetraibile
        {
            get
            {
                return _IvaIndetraibile;
            }
            set
            {
                _IvaIndetraibile = value;
                OnPropertyChanged("IvaIndetraibile");
            }
        }
        private decimal? _CostoIndetraibile;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? CostoIndetraibile
        {
            get
            {
                return _CostoIndetraibile;
            }
            set
            {
                _CostoIndetraibile = value;
                OnPropertyChanged("CostoIndetraibile");
            }
        }
        /// <summary>
        /// NumeroContropartita is tagged CifreIntere(2), but the int type allows far larger values,
        /// and the setter stores them unchanged.
        /// </summary>
        private int? _NumeroContropartita;
        [CifreIntere(2)]
        public int? NumeroContropartita
        {
            get
            {
                return _NumeroContropartita;
            }
            set
            {
                _NumeroContropartita = value;
                OnPropertyChanged("NumeroContropartita");
            }
        }
        /// <summary>
        /// Ventilazione, CalcoloProRata and AutofatturaReverseCharge are non-nullable bool, unlike
        /// the other flags in this class. A new instance reads false, and "not set" cannot be told
        /// apart from false.
        /// </summary>
        private bool _Ventilazione;
        public bool Ventilazione
        {
            get
            {
                return _Ventilazione;
            }
            set
            {
                _Ventilazione = value;
                OnPropertyChanged("Ventilazione");
            }
        }
        private bool _CalcoloProRata;
        public bool CalcoloProRata
        {
            get
            {
                return _CalcoloProRata;
            }
            set
            {
                _CalcoloProRata = value;
                OnPropertyChanged("CalcoloProRata");
            }
        }
        private bool _AutofatturaReverseCharge;
        public bool AutofatturaReverseCharge
        {
            get
            {
                return _AutofatturaReverseCharge;
            }
            set
            {
                _AutofatturaReverseCharge = value;
                OnPropertyChanged("AutofatturaReverseCharge");
            }
        }
        /// <summary>
        /// TipoOperazione is tagged CifreIntere(1), but byte allows 0 to 255, so a value like 12 is
        /// stored as given.
        /// </summary>
        private byte? _TipoOperazione;
        [CifreIntere(1)]
        public byte? TipoOperazione
        {
            get
            {
                return _TipoOperazione;
            }
            set
            {
                _TipoOperazione = value;
                OnPropertyChanged("TipoOperazione");
            }
        }
        /// <summary>
        /// TipoIntrastat is a bool?, holding only true, false or null.
        /// </summary>
        private bool? _TipoIntrastat;
        public bool? TipoIntrastat
        {
            get
            {
                return _TipoIntrastat;
            }
            set
            {
                _TipoIntrastat = value;
                OnPropertyChanged("TipoIntrastat");
            }
        }
        /// <summary>
        /// PlafondAcquisti, PlafondVendite, the two ComunicazioneDatiIva codes and
        /// RimborsoCreditoTrimestrale are byte? codes without attributes, so any 0 to 255 or null
        /// is stored.
        /// </summary>
        private byte? _PlafondAcquisti;
        public byte? PlafondAcquisti
        {
            get
            {
                return _PlafondAcquisti;
            }
            set
            {
                _PlafondAcquisti = value;
                OnPropertyChanged("PlafondAcquisti");
            }
        }
        private byte? _PlafondVendite;
        public byte? PlafondVendite
        {
            get
            {
                return _PlafondVendite;
            }
            set
            {
                _PlafondVendite = value;
                OnPropertyChanged("PlafondVendite");
            }
        }
        private byte? _ComunicazioneDatiIvaVendite;
        public byte? ComunicazioneDatiIvaVendite
        {
            get
            {
                return _ComunicazioneDatiIvaVendite;
            }
            set
            {
                _ComunicazioneDatiIvaVendite = value;
                OnPropertyChanged("ComunicazioneDatiIvaVendite");
            }
        }
        private byte? _ComunicazioneDatiIvaAcquisti;
        public byte? ComunicazioneDatiIvaAcquisti
        {
            get
            {
                return _ComunicazioneDatiIvaAcquisti;
            }
            set
            {
                _ComunicazioneDatiIvaAcquisti = value;
                OnPropertyChanged("ComunicazioneDatiIvaAcquisti");
            }
        }
        private byte? _RimborsoCreditoTrimestrale;
        public byte? RimborsoCreditoTrimestrale
        {
            get
            {
                return _RimborsoCreditoTrimestrale;
            }
            set
            {
                _RimborsoCreditoTrimestrale = value;
                OnPropertyChanged("RimborsoCreditoTrimestrale");
            }
        }
        /// <summary>
        /// AgenziaViaggi and BeniUsati carry LunghezzaMax(1), yet their setters store strings of
        /// any length, including empty.
        /// </summary>
        private string _AgenziaViaggi;
        [LunghezzaMax(1)]
        public string AgenziaViaggi
        {
            get
            {
                return _AgenziaViaggi;
            }
            set
            {
                _AgenziaViaggi = value;
                OnPropertyChanged("AgenziaViaggi");
            }
        }
        private string _BeniUsati;
        [LunghezzaMax(1)]
        public string BeniUsati
        {
            get
            {
                return _BeniUsati;
            }
            set
            {
                _BeniUsati = value;
                OnPropertyChanged("BeniUsati");
            }
        }
        /// <summary>
        /// PercentualeBeniUsati is tagged CifreIntere(2), but byte reaches 255 and holds no
        /// fraction, so a value like 12.5 cannot be represented.
        /// </summary>
        private byte? _PercentualeBeniUsati;
        [CifreIntere(2)]
        public byte? PercentualeBeniUsati
        {
            get
            {
                return _PercentualeBeniUsati;
            }
            set
            {
                _PercentualeBeniUsati = value;
                OnPropertyChanged("PercentualeBeniUsati");
            }
        }
        /// <summary>
        /// AgricolturaCompensazione has the same digit attributes as Aliquota and, likewise, keeps
        /// whatever precision it is given.
        /// </summary>
        private decimal? _AgricolturaCompensazione;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? AgricolturaCompensazione
        {
            get
            {
                return _AgricolturaCompensazione;
            }
            set
            {
                _AgricolturaCompensazione = value;
                OnPropertyChanged("AgricolturaCompensazione");
            }
        }
        private bool? _AgricolturaIvaTeorica;
        public bool? AgricolturaIvaTeorica
        {
            get
            {
                return _AgricolturaIvaTeorica;
            }
            set
            {
                _AgricolturaIvaTeorica = value;
                OnPropertyChanged("AgricolturaIvaTeorica");
            }
        }
        /// <summary>
        /// Precaricato is a nullable flag that nothing in this class reads.
        /// </summary>
        private bool? _Precaricato;
        public bool? Precaricato
        {
            get
            {
                return _Precaricato;
            }
            set
            {
                _Precaricato = value;
                OnPropertyChanged("Precaricato");
            }
        }
    }
}
