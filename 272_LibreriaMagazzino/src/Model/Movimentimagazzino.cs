/*
 * Bindable record for one document header. It holds identifiers, dates, totals, discounts,
 * charges, up to four payment slots, transport and register details, and three child collections
 * of row objects. Nearly every setter stores its value and then calls OnPropertyChanged with the
 * property's own name. There is no equality check, so bound views are notified on every
 * assignment, even when the value is unchanged. A few values are worked out on each read instead
 * of being returned as stored: swOfferta from the article collection, swDocumentoContabilizzato
 * from IdPrimaNota, and DocumentoNumero from the register fields or NumeroDocumento. Validation
 * through IDataErrorInfo requires only a document type id and a document date, and the constructor
 * leaves both unset.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace LibreriaMagazzino.Model
{
    /// <summary>
    /// OnPropertyChanged and IsValid are not declared in this class, so they are inherited from
    /// ZENRELORModel. Implementing IDataErrorInfo lets a data-binding layer ask for a per-column
    /// message through the string indexer further down.
    /// </summary>
    public class Movimentimagazzino : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        /// <summary>
        /// Record identifier. It is a non-nullable int, so a fresh instance reads 0 until something
        /// assigns it, and no rule in this class checks it.
        /// </summary>
        private int id;
        public int Id
        {
            get { return this.id; }
            set
            {
                this.id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Stored as a short, not an int like the other ids. It starts at 0, and validation ignores
        /// it.
        /// </summary>
        private short idazienda;
        public short IdAzienda
        {
            get { return this.idazienda; }
            set
            {
                this.idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        /// <summary>
        /// The constructor sets this to 1. The byte type accepts 0 to 255, and the setter stores
        /// any of them, so the CifreIntere(1) mark is not checked here.
        /// </summary>
        private byte sezionale;

        [CifreIntere(1)]
        public byte Sezionale
        {
            get { return this.sezionale; }
            set
            {
                this.sezionale = value;
                OnPropertyChanged("Sezionale");
            }
        }

        /// <summary>
        /// The constructor leaves this at 0, so every new instance fails validation until a value
        /// is assigned. The setter accepts any int, including negatives.
        /// </summary>
        private int iddocumentimagazzino;
        public int IdDocumentiMagazzino
        {
            get { return this.iddocumentimagazzino; }
            set
            {
                this.iddocumentimagazzino = value;
                OnPropertyChanged("IdDocumentiMagazzino");
            }
        }

        /// <summary>
        /// A non-nullable DateTime that starts at DateTime.MinValue. The indexer treats MinValue as
        /// a missing date, and the constructor does not set this field.
        /// </summary>
        private System.DateTime datadocumento;
        public System.DateTime DataDocumento
        {
            get { return this.datadocumento; }
            set
            {
                this.datadocumento = value;
                OnPropertyChanged("DataDocumento");
            }
        }

        /// <summary>
        /// DocumentoNumero returns this value whenever the register branch is not taken. This
        /// setter raises a change only for NumeroDocumento, not for DocumentoNumero.
        /// </summary>
        private string numerodocumento;

        [LunghezzaMax(20)]
        public string NumeroDocumento
        {
            get { return this.numerodocumento; }
            set
            {
                this.numerodocumento = value;
                OnPropertyChanged("NumeroDocumento");
            }
        }


        /// <summary>
        /// Like the other Nullable&lt;int&gt; ids below, this keeps null distinct from 0. Nothing
        /// in this class checks that the id matches an existing record.
        /// </summary>
        private Nullable<int> idclifor;
        public Nullable<int> IdClifor
        {
            get { return this.idclifor; }
            set
            {
                this.idclifor = value;
                OnPropertyChanged("IdClifor");
            }
        }

        private Nullable<int> iddeposito;
        public Nullable<int> IdDeposito
        {
            get { return this.iddeposito; }
            set
            {
                this.iddeposito = value;
                OnPropertyChanged("IdDeposito");
            }
        }

        /// <summary>
        /// No rule here ties this to IdDeposito. The two may both be null, be equal, or differ.
        /// </summary>
        private Nullable<int> iddepositocollegato;
        public Nullable<int> IdDepositoCollegato
        {
            get { return this.iddepositocollegato; }
            set
            {
                this.iddepositocollegato = value;
                OnPropertyChanged("IdDepositoCollegato");
            }
        }

        private Nullable<int> iddestinazione;
        public Nullable<int> IdDestinazione
        {
            get { return this.iddestinazione; }
            set
            {
                this.iddestinazione = value;
                OnPropertyChanged("IdDestinazione");
            }
        }

        private Nullable<int> idlistinovendita;
        public Nullable<int> IdListinoVendita
        {
            get { return this.idlistinovendita; }
            set
            {
                this.idlistinovendita = value;
                OnPropertyChanged("IdListinoVendita");
            }
        }

        /// <summary>
        /// Carries LunghezzaMax(10), but the setter stores strings of any length, and null as well.
        /// </summary>
        private string codicepagamento;

        [LunghezzaMax(10)]
        public string CodicePagamento
        {
            get { return this.codicepagamento; }
            set
            {
                this.codicepagamento = value;
                OnPropertyChanged("CodicePagamento");
            }
        }

        /// <summary>
        /// Stored as given. There is no format or check-digit test, and the only limit attached is
        /// LunghezzaMax(40).
        /// </summary>
        private string iban;

        [LunghezzaMax(40)]
        public string Iban
        {
            get { return this.iban; }
            set
            {
                this.iban = value;
                OnPropertyChanged("Iban");
            }
        }

        private string esenzioneiva;

        [LunghezzaMax(10)]
        public string EsenzioneIva
        {
            get { return this.esenzioneiva; }
            set
            {
                this.esenzioneiva = value;
                OnPropertyChanged("EsenzioneIva");
            }
        }

        private Nullable<int> idagente;
        public Nullable<int> IdAgente
        {
            get { return this.idagente; }
            set
            {
                this.idagente = value;
                OnPropertyChanged("IdAgente");
            }
        }

        private Nullable<int> idtipoporto;
        public Nullable<int> IdTipoPorto
        {
            get { return this.idtipoporto; }
            set
            {
                this.idtipoporto = value;
                OnPropertyChanged("IdTipoPorto");
            }
        }

        private Nullable<int> idtipospedizione;
        public Nullable<int> IdTipoSpedizione
        {
            get { return this.idtipospedizione; }
            set
            {
                this.idtipospedizione = value;
                OnPropertyChanged("IdTipoSpedizione");
            }
        }

        /// <summary>
        /// Like every Nullable&lt;bool&gt; switch in this class, this has three states: null, true
        /// and false. Code that reads it has to decide how to treat null, because no default is
        /// applied here.
        /// </summary>
        private Nullable<bool> swcalcolospesefattura;
        public Nullable<bool> swCalcoloSpeseFattura
        {
            get { return this.swcalcolospesefattura; }
            set
            {
                this.swcalcolospesefattura = value;
                OnPropertyChanged("swCalcoloSpeseFattura");
            }
        }

        private Nullable<bool> swraggruppamentoddt;
        public Nullable<bool> swRaggruppamentoDDT
        {
            get { return this.swraggruppamentoddt; }
            set
            {
                this.swraggruppamentoddt = value;
                OnPropertyChanged("swRaggruppamentoDDT");
            }
        }

        private Nullable<bool> swraggruppamentoordini;
        public Nullable<bool> swRaggruppamentoOrdini
        {
            get { return this.swraggruppamentoordini; }
            set
            {
                this.swraggruppamentoordini = value;
                OnPropertyChanged("swRaggruppamentoOrdini");
            }
        }

        private Nullable<bool> swraggruppamentodestinazioni;
        public Nullable<bool> swRaggruppamentoDestinazioni
        {
            get { return this.swraggruppamentodestinazioni; }
            set
            {
                this.swraggruppamentodestinazioni = value;
                OnPropertyChanged("swRaggruppamentoDestinazioni");
            }
        }

        /// <summary>
        /// Nullable byte, so null means no count is set. The type allows up to 255 whatever
        /// CifreIntere(1) says, and the setter does not check it.
        /// </summary>
        private Nullable<byte> numerocopiefatture;

        [CifreIntere(1)]
        public Nullable<byte> NumeroCopieFatture
        {
            get { return this.numerocopiefatture; }
            set
            {
                this.numerocopiefatture = value;
                OnPropertyChanged("NumeroCopieFatture");
            }
        }

        /// <summary>
        /// Non-nullable, so it reads 0 until it is assigned. Unlike IdDocumentiMagazzino, it is not
        /// part of validation, so 0 passes.
        /// </summary>
        private int idnumeratoredocumenti;
        public int IdNumeratoreDocumenti
        {
            get { return this.idnumeratoredocumenti; }
            set
            {
                this.idnumeratoredocumenti = value;
                OnPropertyChanged("IdNumeratoreDocumenti");
            }
        }

        /// <summary>
        /// Sconto01, Sconto02 and Sconto03 are three separate nullable decimals. Nothing in this
        /// class combines them or applies them to TotaleImponibile or any other total.
        /// </summary>
        private Nullable<decimal> sconto01;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Nullable<decimal> Sconto01
        {
            get { return this.sconto01; }
            set
            {
                this.sconto01 = value;
                OnPropertyChanged("Sconto01");
            }
        }

        private Nullable<decimal> sconto02;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Nullable<decimal> Sconto02
        {
            get { return this.sconto02; }
            set
            {
                this.sconto02 = value;
                OnPropertyChanged("Sconto02");
            }
        }

        private Nullable<decimal> sconto03;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Nullable<decimal> Sconto03
        {
            get { return this.sconto03; }
            set
            {
                this.sconto03 = value;
                OnPropertyChanged("Sconto03");
            }
        }

        /// <summary>
        /// The expense amounts come in pairs with suffixes 01 and 02, all nullable. This class
        /// never sums them, so any total that should include them has to be set by the code that
        /// fills this object.
        /// </summary>
        private Nullable<decimal> speseimponibili01;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public Nullable<decimal> SpeseImponibili01
        {
            get { return this.speseimponibili01; }
            set
            {
                this.speseimponibili01 = value;
                OnPropertyChanged("SpeseImponibili01");
            }
        }

        private Nullable<decimal> speseimponibili02;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public Nullable<decimal> SpeseImponibili02
        {
            get { return this.speseimponibili02; }
            set
            {
                this.speseimponibili02 = value;
                OnPropertyChanged("SpeseImponibili02");
            }
        }

        private Nullable<decimal> speseincasso01;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public Nullable<decimal> SpeseIncasso01
        {
            get { return this.speseincasso01; }
            set
            {
                this.speseincasso01 = value;
                OnPropertyChanged("SpeseIncasso01");
            }
        }

        private Nullable<decimal> speseincasso02;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public Nullable<decimal> SpeseIncasso02
        {
            get { return this.speseincasso02; }
            set
            {
                this.speseincasso02 = value;
                OnPropertyChanged("SpeseIncasso02");
            }
        }

        private Nullable<decimal> speseesente01;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public Nullable<decimal> SpeseEsente01
        {
            get { return this.speseesente01; }
            set
            {
                this.speseesente01 = value;
                OnPropertyChanged("SpeseEsente01");
            }
        }

        private Nullable<decimal> speseesente02;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public Nullable<decimal> SpeseEsente02
        {
            get { return this.speseesente02; }
            set
            {
                this.speseesente02 = value;
                OnPropertyChanged("SpeseEsente02");
            }
        }

        /// <summary>
        /// A stored value, not computed from ListaMovimentiIva. The ListaMovimentiIva setter raises
        /// a change for this property without altering it, so bound views re-read whatever was last
        /// assigned.
        /// </summary>
        private decimal totaleimponibile;

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal TotaleImponibile
        {
            get { return this.totaleimponibile; }
            set
            {
                this.totaleimponibile = value;
                OnPropertyChanged("TotaleImponibile");
            }
        }

        private decimal totaleimposta;

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal TotaleImposta
        {
            get { return this.totaleimposta; }
            set
            {
                this.totaleimposta = value;
                OnPropertyChanged("TotaleImposta");
            }
        }

        /// <summary>
        /// Not derived from TotaleImponibile plus TotaleImposta. The three totals stay consistent
        /// only if the caller assigns them together.
        /// </summary>
        private decimal totaledocumento;

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal TotaleDocumento
        {
            get { return this.totaledocumento; }
            set
            {
                this.totaledocumento = value;
                OnPropertyChanged("TotaleDocumento");
            }
        }

        private Nullable<int> idreferente;
        public Nullable<int> IdReferente
        {
            get { return this.idreferente; }
            set
            {
                this.idreferente = value;
                OnPropertyChanged("IdReferente");
            }
        }

        /// <summary>
        /// Independent of swOfferta. That flag depends only on the article collection, so this
        /// amount can be set while swOfferta reads false, or the reverse.
        /// </summary>
        private Nullable<decimal> importoofferta;

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public Nullable<decimal> ImportoOfferta
        {
            get { return this.importoofferta; }
            set
            {
                this.importoofferta = value;
                OnPropertyChanged("ImportoOfferta");
            }
        }

        /// <summary>
        /// Unlike most strings in this class, it carries no LunghezzaMax mark.
        /// </summary>
        private string tipogiornoconsegna;
        public string TipoGiornoConsegna
        {
            get { return this.tipogiornoconsegna; }
            set
            {
                this.tipogiornoconsegna = value;
                OnPropertyChanged("TipoGiornoConsegna");
            }
        }

        private Nullable<System.DateTime> giornoconsegna;
        public Nullable<System.DateTime> GiornoConsegna
        {
            get { return this.giornoconsegna; }
            set
            {
                this.giornoconsegna = value;
                OnPropertyChanged("GiornoConsegna");
            }
        }

        /// <summary>
        /// Stored only. It is not subtracted from TotaleDocumento or NettoPagare anywhere in this
        /// class.
        /// </summary>
        private Nullable<decimal> ritenutaacconto;

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public Nullable<decimal> RitenutaAcconto
        {
            get { return this.ritenutaacconto; }
            set
            {
                this.ritenutaacconto = value;
                OnPropertyChanged("RitenutaAcconto");
            }
        }

        private string codicetributo;

        [LunghezzaMax(4)]
        public string CodiceTributo
        {
            get { return this.codicetributo; }
            set
            {
                this.codicetributo = value;
                OnPropertyChanged("CodiceTributo");
            }
        }

        /// <summary>
        /// A one-character code held as a string, not a char, so it can also be null or empty. The
        /// setter does not enforce the LunghezzaMax(1) mark.
        /// </summary>
        private string trasportocura;

        [LunghezzaMax(1)]
        public string TrasportoCura
        {
            get { return this.trasportocura; }
            set
            {
                this.trasportocura = value;
                OnPropertyChanged("TrasportoCura");
            }
        }

        /// <summary>
        /// NumeroColli, Peso and Volume are all nullable, so null is distinct from zero. No check
        /// relates them to each other or to PesoNetto.
        /// </summary>
        private Nullable<int> numerocolli;

        [CifreIntere(5)]
        public Nullable<int> NumeroColli
        {
            get { return this.numerocolli; }
            set
            {
                this.numerocolli = value;
                OnPropertyChanged("NumeroColli");
            }
        }

        private Nullable<decimal> peso;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> Peso
        {
            get { return this.peso; }
            set
            {
                this.peso = value;
                OnPropertyChanged("Peso");
            }
        }

        private Nullable<decimal> volume;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> Volume
        {
            get { return this.volume; }
            set
            {
                this.volume = value;
                OnPropertyChanged("Volume");
            }
        }

        /// <summary>
        /// The transport date and time are kept as a separate Nullable&lt;DateTime&gt; and
        /// Nullable&lt;TimeSpan&gt;. Either can be null while the other is set, so code that
        /// combines them must handle both cases.
        /// </summary>
        private Nullable<System.DateTime> datatrasporto;
        public Nullable<System.DateTime> DataTrasporto
        {
            get { return this.datatrasporto; }
            set
            {
                this.datatrasporto = value;
                OnPropertyChanged("DataTrasporto");
            }
        }

        private Nullable<System.TimeSpan> oratrasporto;
        public Nullable<System.TimeSpan> OraTrasporto
        {
            get { return this.oratrasporto; }
            set
            {
                this.oratrasporto = value;
                OnPropertyChanged("OraTrasporto");
            }
        }

        private Nullable<int> idvettore;
        public Nullable<int> IdVettore
        {
            get { return this.idvettore; }
            set
            {
                this.idvettore = value;
                OnPropertyChanged("IdVettore");
            }
        }

        /// <summary>
        /// Carries LunghezzaMax(100). The setter keeps longer text unchanged.
        /// </summary>
        private string notedocumento;

        [LunghezzaMax(100)]
        public string NoteDocumento
        {
            get { return this.notedocumento; }
            set
            {
                this.notedocumento = value;
                OnPropertyChanged("NoteDocumento");
            }
        }

        /// <summary>
        /// Nullable and stored only. It does not reduce any total inside this class.
        /// </summary>
        private Nullable<decimal> scontocassa;

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public Nullable<decimal> ScontoCassa
        {
            get { return this.scontocassa; }
            set
            {
                this.scontocassa = value;
                OnPropertyChanged("ScontoCassa");
            }
        }

        /// <summary>
        /// IdTipoIncasso01 to 04 pair by suffix with ImportoIncasso01 to 04. No rule here requires
        /// an amount to have a type, or the amounts to add up to TotaleDocumento.
        /// </summary>
        private Nullable<int> idtipoincasso01;
        public Nullable<int> IdTipoIncasso01
        {
            get { return this.idtipoincasso01; }
            set
            {
                this.idtipoincasso01 = value;
                OnPropertyChanged("IdTipoIncasso01");
            }
        }

        private Nullable<int> idtipoincasso02;
        public Nullable<int> IdTipoIncasso02
        {
            get { return this.idtipoincasso02; }
            set
            {
                this.idtipoincasso02 = value;
                OnPropertyChanged("IdTipoIncasso02");
            }
        }

        private Nullable<int> idtipoincasso03;
        public Nullable<int> IdTipoIncasso03
        {
            get { return this.idtipoincasso03; }
            set
            {
                this.idtipoincasso03 = value;
                OnPropertyChanged("IdTipoIncasso03");
            }
        }

        private Nullable<int> idtipoincasso04;
        public Nullable<int> IdTipoIncasso04
        {
            get { return this.idtipoincasso04; }
            set
            {
                this.idtipoincasso04 = value;
                OnPropertyChanged("IdTipoIncasso04");
            }
        }

        /// <summary>
        /// First of the four payment amounts. For example, a type in slot 01 with amount 100.00 and
        /// nothing in the other slots is stored just as given.
        /// </summary>
        private Nullable<decimal> importoincasso01;

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public Nullable<decimal> ImportoIncasso01
        {
            get { return this.importoincasso01; }
            set
            {
                this.importoincasso01 = value;
                OnPropertyChanged("ImportoIncasso01");
            }
        }

        private Nullable<decimal> importoincasso02;

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public Nullable<decimal> ImportoIncasso02
        {
            get { return this.importoincasso02; }
            set
            {
                this.importoincasso02 = value;
                OnPropertyChanged("ImportoIncasso02");
            }
        }

        private Nullable<decimal> importoincasso03;

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public Nullable<decimal> ImportoIncasso03
        {
            get { return this.importoincasso03; }
            set
            {
                this.importoincasso03 = value;
                OnPropertyChanged("ImportoIncasso03");
            }
        }

        private Nullable<decimal> importoincasso04;

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public Nullable<decimal> ImportoIncasso04
        {
            get { return this.importoincasso04; }
            set
            {
                this.importoincasso04 = value;
                OnPropertyChanged("ImportoIncasso04");
            }
        }

        private string aspettobeni;

        [LunghezzaMax(30)]
        public string AspettoBeni
        {
            get { return this.aspettobeni; }
            set
            {
                this.aspettobeni = value;
                OnPropertyChanged("AspettoBeni");
            }
        }

        /// <summary>
        /// A non-nullable DateTime like DataDocumento, but not validated. A value of
        /// DateTime.MinValue is therefore accepted, and the constructor does not set it.
        /// </summary>
        private System.DateTime dataconsegnamerce;
        public System.DateTime DataConsegnaMerce
        {
            get { return this.dataconsegnamerce; }
            set
            {
                this.dataconsegnamerce = value;
                OnPropertyChanged("DataConsegnaMerce");
            }
        }

        /// <summary>
        /// swDocumentoContabilizzato is read from this value. This setter raises a change only for
        /// IdPrimaNota, so a view bound to swDocumentoContabilizzato refreshes only when it
        /// re-reads for another reason.
        /// </summary>
        private Nullable<int> idprimanota;
        public Nullable<int> IdPrimaNota
        {
            get { return this.idprimanota; }
            set
            {
                this.idprimanota = value;
                OnPropertyChanged("IdPrimaNota");
            }
        }

        private Nullable<int> idcausaletrasporto;
        public Nullable<int> IdCausaleTrasporto
        {
            get { return this.idcausaletrasporto; }
            set
            {
                this.idcausaletrasporto = value;
                OnPropertyChanged("IdCausaleTrasporto");
            }
        }

        /// <summary>
        /// Tri-state flag stored as given. No other property in this class reads it.
        /// </summary>
        private Nullable<bool> swsospeso;
        public Nullable<bool> swSospeso
        {
            get { return this.swsospeso; }
            set
            {
                this.swsospeso = value;
                OnPropertyChanged("swSospeso");
            }
        }

        private string periodofatturazione;

        [LunghezzaMax(50)]
        public string PeriodoFatturazione
        {
            get { return this.periodofatturazione; }
            set
            {
                this.periodofatturazione = value;
                OnPropertyChanged("PeriodoFatturazione");
            }
        }

        /// <summary>
        /// Separate from IdPrimaNota and does not affect swDocumentoContabilizzato.
        /// </summary>
        private Nullable<int> idprimanotaincassopagamento;
        public Nullable<int> IdPrimaNotaIncassoPagamento
        {
            get { return this.idprimanotaincassopagamento; }
            set
            {
                this.idprimanotaincassopagamento = value;
                OnPropertyChanged("IdPrimaNotaIncassoPagamento");
            }
        }

        private Nullable<int> idfatturadifferita;
        public Nullable<int> IdFatturaDifferita
        {
            get { return this.idfatturadifferita; }
            set
            {
                this.idfatturadifferita = value;
                OnPropertyChanged("IdFatturaDifferita");
            }
        }

        /// <summary>
        /// The largest length mark in the class, LunghezzaMax(999), and LuogoPartenzaRitiroMerce
        /// shares it. As elsewhere, the setter does not check it.
        /// </summary>
        private string riferimentidocumento;

        [LunghezzaMax(999)]
        public string RiferimentiDocumento
        {
            get { return this.riferimentidocumento; }
            set
            {
                this.riferimentidocumento = value;
                OnPropertyChanged("RiferimentiDocumento");
            }
        }

        private Nullable<bool> swfatturaricevuta;
        public Nullable<bool> swFatturaRicevuta
        {
            get { return this.swfatturaricevuta; }
            set
            {
                this.swfatturaricevuta = value;
                OnPropertyChanged("swFatturaRicevuta");
            }
        }

        private Nullable<int> idcentrocosto;
        public Nullable<int> IdCentroCosto
        {
            get { return this.idcentrocosto; }
            set
            {
                this.idcentrocosto = value;
                OnPropertyChanged("IdCentroCosto");
            }
        }

        private Nullable<int> idappaltocommessa;
        public Nullable<int> IdAppaltoCommessa
        {
            get { return this.idappaltocommessa; }
            set
            {
                this.idappaltocommessa = value;
                OnPropertyChanged("IdAppaltoCommessa");
            }
        }

        private Nullable<int> idcantiere;
        public Nullable<int> IdCantiere
        {
            get { return this.idcantiere; }
            set
            {
                this.idcantiere = value;
                OnPropertyChanged("IdCantiere");
            }
        }

        /// <summary>
        /// The constructor fills this with DateTime.Today, so the time part is midnight. The time
        /// of day is held separately in OraRegistrazione.
        /// </summary>
        private Nullable<System.DateTime> dataregistrazione;
        public Nullable<System.DateTime> DataRegistrazione
        {
            get { return this.dataregistrazione; }
            set
            {
                this.dataregistrazione = value;
                OnPropertyChanged("DataRegistrazione");
            }
        }

        /// <summary>
        /// The constructor fills this with DateTime.Now.TimeOfDay, read apart from the date.
        /// Together with DataRegistrazione it gives the moment the instance was created.
        /// </summary>
        private Nullable<System.TimeSpan> oraregistrazione;
        public Nullable<System.TimeSpan> OraRegistrazione
        {
            get { return this.oraregistrazione; }
            set
            {
                this.oraregistrazione = value;
                OnPropertyChanged("OraRegistrazione");
            }
        }

        /// <summary>
        /// The constructor copies InfoGlobali.CodiceUtente into this. UtenteModifica stays null
        /// until it is assigned.
        /// </summary>
        private string utente;

        [LunghezzaMax(20)]
        public string Utente
        {
            get { return this.utente; }
            set
            {
                this.utente = value;
                OnPropertyChanged("Utente");
            }
        }

        private string utentemodifica;

        [LunghezzaMax(20)]
        public string UtenteModifica
        {
            get { return this.utentemodifica; }
            set
            {
                this.utentemodifica = value;
                OnPropertyChanged("UtenteModifica");
            }
        }

        private Nullable<bool> swddtnonfatturare;
        public Nullable<bool> swDDTNonFatturare
        {
            get { return this.swddtnonfatturare; }
            set
            {
                this.swddtnonfatturare = value;
                OnPropertyChanged("swDDTNonFatturare");
            }
        }

        /// <summary>
        /// OrarioConsegnaMerceDa and OrarioConsegnaMerceA form one window, and the 02 pair forms a
        /// second. No check requires a start to come before its end, or the two windows to stay
        /// apart.
        /// </summary>
        private Nullable<System.TimeSpan> orarioconsegnamerceda;
        public Nullable<System.TimeSpan> OrarioConsegnaMerceDa
        {
            get { return this.orarioconsegnamerceda; }
            set
            {
                this.orarioconsegnamerceda = value;
                OnPropertyChanged("OrarioConsegnaMerceDa");
            }
        }

        private Nullable<System.TimeSpan> orarioconsegnamercea;
        public Nullable<System.TimeSpan> OrarioConsegnaMerceA
        {
            get { return this.orarioconsegnamercea; }
            set
            {
                this.orarioconsegnamercea = value;
                OnPropertyChanged("OrarioConsegnaMerceA");
            }
        }

        private Nullable<System.TimeSpan> orarioconsegnamerceda02;
        public Nullable<System.TimeSpan> OrarioConsegnaMerceDa02
        {
            get { return this.orarioconsegnamerceda02; }
            set
            {
                this.orarioconsegnamerceda02 = value;
                OnPropertyChanged("OrarioConsegnaMerceDa02");
            }
        }

        private Nullable<System.TimeSpan> orarioconsegnamercea02;
        public Nullable<System.TimeSpan> OrarioConsegnaMerceA02
        {
            get { return this.orarioconsegnamercea02; }
            set
            {
                this.orarioconsegnamercea02 = value;
                OnPropertyChanged("OrarioConsegnaMerceA02");
            }
        }

        /// <summary>
        /// The utif strings below each carry their own LunghezzaMax, from 1 to 21. All of them
        /// accept null and are stored without checks.
        /// </summary>
        private string utifcodiceufficio;

        [LunghezzaMax(8)]
        public string utifCodiceUfficio
        {
            get { return this.utifcodiceufficio; }
            set
            {
                this.utifcodiceufficio = value;
                OnPropertyChanged("utifCodiceUfficio");
            }
        }

        private string utifposizionefiscale;

        [LunghezzaMax(3)]
        public string utifPosizioneFiscale
        {
            get { return this.utifposizionefiscale; }
            set
            {
                this.utifposizionefiscale = value;
                OnPropertyChanged("utifPosizioneFiscale");
            }
        }

        private string utifregistro;

        [LunghezzaMax(1)]
        public string utifRegistro
        {
            get { return this.utifregistro; }
            set
            {
                this.utifregistro = value;
                OnPropertyChanged("utifRegistro");
            }
        }

        private string utifstoccaggio;

        [LunghezzaMax(1)]
        public string utifStoccaggio
        {
            get { return this.utifstoccaggio; }
            set
            {
                this.utifstoccaggio = value;
                OnPropertyChanged("utifStoccaggio");
            }
        }

        private string utifnumerodasxe;

        [LunghezzaMax(21)]
        public string utifNumeroDasXE
        {
            get { return this.utifnumerodasxe; }
            set
            {
                this.utifnumerodasxe = value;
                OnPropertyChanged("utifNumeroDasXE");
            }
        }

        /// <summary>
        /// No rule here keeps PesoNetto at or below Peso. Either value can be null while the other
        /// is set.
        /// </summary>
        private Nullable<decimal> pesonetto;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public Nullable<decimal> PesoNetto
        {
            get { return this.pesonetto; }
            set
            {
                this.pesonetto = value;
                OnPropertyChanged("PesoNetto");
            }
        }

        private string luogopartenzaritiromerce;

        [LunghezzaMax(999)]
        public string LuogoPartenzaRitiroMerce
        {
            get { return this.luogopartenzaritiromerce; }
            set
            {
                this.luogopartenzaritiromerce = value;
                OnPropertyChanged("LuogoPartenzaRitiroMerce");
            }
        }

        private Nullable<bool> swcopiadocumentofirmata;
        public Nullable<bool> swCopiaDocumentoFirmata
        {
            get { return this.swcopiadocumentofirmata; }
            set
            {
                this.swcopiadocumentofirmata = value;
                OnPropertyChanged("swCopiaDocumentoFirmata");
            }
        }

        private Nullable<int> iddatife;
        public Nullable<int> IdDatiFe
        {
            get { return this.iddatife; }
            set
            {
                this.iddatife = value;
                OnPropertyChanged("IdDatiFe");
            }
        }

        /// <summary>
        /// Nullable int marked CifreIntere(6). The setter stores any int value.
        /// </summary>
        private Nullable<int> fitonumeromodulo;

        [CifreIntere(6)]
        public Nullable<int> fitoNumeroModulo
        {
            get { return this.fitonumeromodulo; }
            set
            {
                this.fitonumeromodulo = value;
                OnPropertyChanged("fitoNumeroModulo");
            }
        }

        private Nullable<bool> swcalcolobenisignificativi;
        public Nullable<bool> swCalcoloBeniSignificativi
        {
            get { return this.swcalcolobenisignificativi; }
            set
            {
                this.swcalcolobenisignificativi = value;
                OnPropertyChanged("swCalcoloBeniSignificativi");
            }
        }

        private Nullable<bool> swesenzioneconai;
        public Nullable<bool> swEsenzioneConai
        {
            get { return this.swesenzioneconai; }
            set
            {
                this.swesenzioneconai = value;
                OnPropertyChanged("swEsenzioneConai");
            }
        }

        /// <summary>
        /// This value decides which branch DocumentoNumero's getter takes. That is why the setter
        /// also raises a change for DocumentoNumero.
        /// </summary>
        private Nullable<int> regcassanumeroscontrino;

        [CifreIntere(4)]
        public Nullable<int> RegCassaNumeroScontrino
        {
            get { return this.regcassanumeroscontrino; }
            set
            {
                this.regcassanumeroscontrino = value;
                OnPropertyChanged("RegCassaNumeroScontrino");
                // Without this notification, a view showing DocumentoNumero would keep the old
                // text after a receipt number is entered. The setters for chiusura, matricola and
                // NumeroDocumento raise no such change.
                OnPropertyChanged("DocumentoNumero");
            }
        }

        /// <summary>
        /// Becomes the middle part of DocumentoNumero, formatted to at least four digits, but only
        /// when the register branch is taken.
        /// </summary>
        private Nullable<int> regcassanumerochiusura;

        [CifreIntere(4)]
        public Nullable<int> RegCassaNumeroChiusura
        {
            get { return this.regcassanumerochiusura; }
            set
            {
                this.regcassanumerochiusura = value;
                OnPropertyChanged("RegCassaNumeroChiusura");
            }
        }

        /// <summary>
        /// Becomes the last part of DocumentoNumero. When this is null or empty, that part is
        /// written as eleven zeros instead.
        /// </summary>
        private string regcassamatricola;

        [LunghezzaMax(15)]
        public string RegCassaMatricola
        {
            get { return this.regcassamatricola; }
            set
            {
                this.regcassamatricola = value;
                OnPropertyChanged("RegCassaMatricola");
            }
        }

        /// <summary>
        /// Carries LunghezzaMax(16). It is stored as given, with no format test.
        /// </summary>
        private string codicefiscalert;

        [LunghezzaMax(16)]
        public string CodiceFiscaleRT
        {
            get { return this.codicefiscalert; }
            set
            {
                this.codicefiscalert = value;
                OnPropertyChanged("CodiceFiscaleRT");
            }
        }

        private string codicelotteriart;

        [LunghezzaMax(8)]
        public string CodiceLotteriaRT
        {
            get { return this.codicelotteriart; }
            set
            {
                this.codicelotteriart = value;
                OnPropertyChanged("CodiceLotteriaRT");
            }
        }

        private Nullable<bool> swnocalcolocertificazione;
        public Nullable<bool> swNoCalcoloCertificazione
        {
            get { return this.swnocalcolocertificazione; }
            set
            {
                this.swnocalcolocertificazione = value;
                OnPropertyChanged("swNoCalcoloCertificazione");
            }
        }

        /// <summary>
        /// Nullable year-like value marked CifreIntere(4). Nothing here checks it against
        /// swCalcoloEnasarco or the Enasarco amount.
        /// </summary>
        private Nullable<int> esercizioenasarco;

        [CifreIntere(4)]
        public Nullable<int> EsercizioEnasarco
        {
            get { return this.esercizioenasarco; }
            set
            {
                this.esercizioenasarco = value;
                OnPropertyChanged("EsercizioEnasarco");
            }
        }

        private Nullable<bool> swcalcoloenasarco;
        public Nullable<bool> swCalcoloEnasarco
        {
            get { return this.swcalcoloenasarco; }
            set
            {
                this.swcalcoloenasarco = value;
                OnPropertyChanged("swCalcoloEnasarco");
            }
        }

        /// <summary>
        /// Nullable decimal. The setter accepts negative values and values of any size.
        /// </summary>
        private Nullable<decimal> haccptemperatura;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Nullable<decimal> HACCPTemperatura
        {
            get { return this.haccptemperatura; }
            set
            {
                this.haccptemperatura = value;
                OnPropertyChanged("HACCPTemperatura");
            }
        }

        private Nullable<int> enowebidmovimento;
        public Nullable<int> EnowebIdMovimento
        {
            get { return this.enowebidmovimento; }
            set
            {
                this.enowebidmovimento = value;
                OnPropertyChanged("EnowebIdMovimento");
            }
        }

        private Nullable<bool> swimpegnofatturato;
        public Nullable<bool> swImpegnoFatturato
        {
            get { return this.swimpegnofatturato; }
            set
            {
                this.swimpegnofatturato = value;
                OnPropertyChanged("swImpegnoFatturato");
            }
        }

        /// <summary>
        /// The monthly amount and the adjustment amount are separate nullable decimals. Neither is
        /// added to any total here.
        /// </summary>
        private Nullable<decimal> contributoenpammensile;

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public Nullable<decimal> ContributoENPAMMensile
        {
            get { return this.contributoenpammensile; }
            set
            {
                this.contributoenpammensile = value;
                OnPropertyChanged("ContributoENPAMMensile");
            }
        }

        private Nullable<decimal> contributoenpamconguaglio;

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public Nullable<decimal> ContributoENPAMConguaglio
        {
            get { return this.contributoenpamconguaglio; }
            set
            {
                this.contributoenpamconguaglio = value;
                OnPropertyChanged("ContributoENPAMConguaglio");
            }
        }

        /// <summary>
        /// Carries no digit marks, unlike the other monetary fields. It is stored only, and
        /// swNoCalcoloCertificazione does not affect it here.
        /// </summary>
        private Nullable<decimal> totalecertificazione;
        public Nullable<decimal> TotaleCertificazione
        {
            get { return this.totalecertificazione; }
            set
            {
                this.totalecertificazione = value;
                OnPropertyChanged("TotaleCertificazione");
            }
        }

        /// <summary>
        /// Text paired with TotaleCertificazione. It has no length mark and is stored as given.
        /// </summary>
        private string desccrizionetotalecertificazione;
        public string DesccrizioneTotaleCertificazione
        {
            get { return this.desccrizionetotalecertificazione; }
            set
            {
                this.desccrizionetotalecertificazione = value;
                OnPropertyChanged("DesccrizioneTotaleCertificazione");
            }
        }

        /// <summary>
        /// Every default is assigned through its property, so each one raises a change notification
        /// during construction. For an instance created at 14:30:05, DataRegistrazione holds that
        /// day at 00:00 and OraRegistrazione holds 14:30:05 plus a fraction. IdDocumentiMagazzino
        /// stays 0 and DataDocumento stays MinValue, so a new instance is invalid until both are
        /// set. The three child collections stay null.
        /// </summary>
        public Movimentimagazzino()
        {
            Sezionale = 1;
            DataRegistrazione = DateTime.Today;
            OraRegistrazione = DateTime.Now.TimeOfDay;
            Utente = InfoGlobali.CodiceUtente;
        }

        #region IDataErrorInfo Members

        /// <summary>
        /// Always null. No object-level message is produced, so problems are reported only per
        /// column through the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }
        /// <summary>
        /// A binding calls this with a property name. The return value is the message for that
        /// column only, while IsValid is set from both rules together.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset and then re-checked against both rules on every call, whatever
                // column is asked for. For example, with IdDocumentiMagazzino at 0 and
                // DataDocumento set, asking for "DataDocumento" returns null but still leaves
                // IsValid false.
                IsValid = true;
                string sMsg = "Campo obbligatorio";
                // Null means the asked column has no error. Only IdDocumentiMagazzino and
                // DataDocumento can ever receive the message, so every other name returns null.
                string result = null;

                // Zero is treated as "no document type selected". The field is a non-nullable int,
                // so zero is bridator unset state.
                if (IdDocumentiMagazzino == 0)
                {
                    IsValid = false;
                    if (columnName == "IdDocumentiMagazzino") result = sMsg;
                }
                // DateTime.MinValue is what an unassigned non-nullable DateTime holds, so it is
                // read here as a missing document date.
                if (DataDocumento == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataDocumento") result = sMsg;
                }
                return result;
            }
        }

        #endregion IDataErrorInfo Members

        /// <summary>
        /// Null until assigned. Replacing the collection raises a change for this property only.
        /// Adding or removing rows fires the collection's own CollectionChanged event, not a
        /// PropertyChanged on this object, so swOfferta is not re-announced.
        /// </summary>
        private ObservableCollection<Movimentimagazzinoarticoli> listamovimentiarticolo;
        public ObservableCollection<Movimentimagazzinoarticoli> ListaMovimentiArticoli
        {
            get { return listamovimentiarticolo; }
            set
            {
                listamovimentiarticolo = value;
                OnPropertyChanged("ListaMovimentiArticoli");
            }
        }

        /// <summary>
        /// Holds the account rows. Null until a collection is assigned.
        /// </summary>
        private ObservableCollection<Movimentimagazzinoconti> listamovimenticonti;
        public ObservableCollection<Movimentimagazzinoconti> ListaMovimentiConti
        {
            get { return listamovimenticonti; }
            set
            {
                listamovimenticonti = value;
                OnPropertyChanged("ListaMovimentiConti");
                // Raised here so views bound to swOfferta re-read it. That getter looks only at
                // ListaMovimentiArticoli, so what they see depends on that collection at the
                // moment they read.
                OnPropertyChanged("swOfferta");
            }
        }

        /// <summary>
        /// Holds the tax rows. Null until a collection is assigned.
        /// </summary>
        private ObservableCollection<Movimentimagazzinoiva> listamovimentiiva;
        public ObservableCollection<Movimentimagazzinoiva> ListaMovimentiIva
        {
            get { return listamovimentiiva; }
            set
            {
                listamovimentiiva = value;
                // The two totals are stored fields, so these notifications only make views re-read
                // them. They change no values, and the totals must be assigned separately to match
                // the new rows.
                OnPropertyChanged("TotaleImponibile");
                OnPropertyChanged("TotaleImposta");
                OnPropertyChanged("ListaMovimentiIva");
            }
        }

        /// <summary>
        /// A free message slot. The validation indexer neither reads nor writes it.
        /// </summary>
        private string messaggioerrore;
        public string MessaggioErrore
        {
            get { return messaggioerrore; }
            set
            {
                messaggioerrore = value;
                OnPropertyChanged("MessaggioErrore");
            }
        }

        /// <summary>
        /// TotaleImporto and TotaleSconto are stored decimals that start at 0. Nothing in this
        /// class computes them from the rows.
        /// </summary>
        private decimal totaleimporto;
        public decimal TotaleImporto
        {
            get { return this.totaleimporto; }
            set
            {
                this.totaleimporto = value;
                OnPropertyChanged("TotaleImporto");
            }
        }

        private decimal totalesconto;
        public decimal TotaleSconto
        {
            get { return this.totalesconto; }
            set
            {
                this.totalesconto = value;
                OnPropertyChanged("TotaleSconto");
            }
        }

        /// <summary>
        /// The getter works out the value on every read and overwrites the backing field. A value
        /// assigned through the setter lasts only until the next read.
        /// </summary>
        private bool swofferta;
        public bool swOfferta
        {
            get
            {
                // Count() is the LINQ extension, which is why System.Linq is imported. A null or
                // empty collection gives false, and a collection of three rows gives true.
                if (ListaMovimentiArticoli == null || ListaMovimentiArticoli.Count() == 0) swofferta = false;
                else swofferta = true;
                return swofferta;
            }
            set
            {
                swofferta = value;
                OnPropertyChanged("swOfferta");
            }
        }
        /// <summary>
        /// Enasarco has no change notification, unlike most properties. A bound view does not
        /// refresh when code assigns it.
        /// </summary>
        private decimal enasarco;
        public decimal Enasarco
        {
            get { return enasarco; }
            set { enasarco = value; }
        }


        /// <summary>
        /// Stored without raising a change, so a view does not see updates made in code.
        /// </summary>
        private Nullable<bool> swstampaesclusi;
        public Nullable<bool> swStampaEsclusi
        {
            get { return this.swstampaesclusi; }
            set { this.swstampaesclusi = value; }
        }
        /// <summary>
        /// Stored as given. RitenutaAcconto, the payment amounts and ImportoSplit are not
        /// subtracted here to produce it.
        /// </summary>
        private Nullable<decimal> nettopagare;
        public Nullable<decimal> NettoPagare
        {
            get { return this.nettopagare; }
            set
            {
                this.nettopagare = value;
                OnPropertyChanged("NettoPagare");
            }
        }

        /// <summary>
        /// Nullable and stored only. It has no digit marks and no link to the totals in this class.
        /// </summary>
        private Nullable<decimal> importoreversecee;
        public Nullable<decimal> ImportoReverseCee
        {
            get { return this.importoreversecee; }
            set
            {
                this.importoreversecee = value;
                OnPropertyChanged("ImportoReverseCee");
            }
        }

        private Nullable<bool> swdocumentocontabilizzato;
        public Nullable<bool> swDocumentoContabilizzato
        {
            get
            {
                // The getter works from IdPrimaNota alone and ignores the backing field. It
                // returns false when FunzioniNumeriche.IsNullOrZero reports IdPrimaNota, and true
                // otherwise.
                if (FunzioniNumeriche.IsNullOrZero(IdPrimaNota)) return false;
                else return true;
            }
            set
            {
                this.swdocumentocontabilizzato = value;
                OnPropertyChanged("swDocumentoContabilizzato");
            }
        }

        private string documentonumero;
        public string DocumentoNumero
        {
            get {
                // Built again on every read. Take the register branch with receipt 12, chiusura 3
                // and matricola "M1": the result is "0012-0003-M1". In the other branch the result
                // is exactly NumeroDocumento.
                documentonumero = string.Empty;
                if (!FunzioniNumeriche.IsNullOrZero(RegCassaNumeroScontrino))
                {
                    // The format "0000" pads to at least four digits, so 7 becomes "0007". A value
                    // above 9999 prints all its digits, which makes the first part longer than
                    // four characters.
                    documentonumero = RegCassaNumeroScontrino.Value.ToString("0000") + "-";
                    // A missing or zero chiusura still takes bridator slot as "0000-", so the number
                    // always has three dash-separated parts in the same positions.
                    if (!FunzioniNumeriche.IsNullOrZero(RegCassaNumeroChiusura)) documentonumero += RegCassaNumeroChiusura.Value.ToString("0000") + "-";
                    else documentonumero += "0000-";
                    // Both null and empty count as absent here, so both produce the eleven-zero
                    // tail.
                    if (!string.IsNullOrEmpty(RegCassaMatricola)) documentonumero += RegCassaMatricola;
                    else documentonumero += "00000000000";
                }
                else
                {
                    // If NumeroDocumento is null, DocumentoNumero returns null, not an empty
                    // string.
                    documentonumero = NumeroDocumento;
                }
                return documentonumero;
                }
            // The value stored here is replaced on the next read, because the getter rebuilds the
            // number from the register fields or NumeroDocumento.
            set 
            {
                documentonumero = value;
            }
        }

        /// <summary>
        /// Separate from IdClifor. CodiceCliente and DescrizioneCliente are stored as given, and
        /// nothing here keeps them in step with that id.
        /// </summary>
        private Nullable<int> codicecliente;
        public Nullable<int> CodiceCliente
        {
            get { return this.codicecliente; }
            set
            {
                this.codicecliente = value;
                OnPropertyChanged("CodiceCliente");
            }
        }

        private string descrizionecliente;
        public string DescrizioneCliente
        {
            get { return this.descrizionecliente; }
            set
            {
                this.descrizionecliente = value;
                OnPropertyChanged("DescrizioneCliente");
            }
        }

        /// <summary>
        /// CodiceDocumentoFD, DataDocumentoFD and NumeroDocumentoFD are stored together but checked
        /// by no rule. DataDocumentoFD is non-nullable, so it reads DateTime.MinValue until it is
        /// set.
        /// </summary>
        private string codicedocumentofd;
        public string CodiceDocumentoFD
        {
            get { return this.codicedocumentofd; }
            set
            {
                this.codicedocumentofd = value;
                OnPropertyChanged("CodiceDocumentoFD");
            }
        }

        private System.DateTime datadocumentofd;
        public System.DateTime DataDocumentoFD
        {
            get { return this.datadocumentofd; }
            set
            {
                this.datadocumentofd = value;
                OnPropertyChanged("DataDocumentoFD");
            }
        }

        private string numerodocumentofd;

        [LunghezzaMax(20)]
        public string NumeroDocumentoFD
        {
            get { return this.numerodocumentofd; }
            set
            {
                this.numerodocumentofd = value;
                OnPropertyChanged("NumeroDocumentoFD");
            }
        }

        /// <summary>
        /// Text with no length mark, stored as given. It has no link to IdCausaleTrasporto or any
        /// other transport field.
        /// </summary>
        private string descrizionetrasporto;
        public string DescrizioneTrasporto
        {
            get { return descrizionetrasporto; }
            set
            {
                descrizionetrasporto = value;
                OnPropertyChanged("DescrizioneTrasporto");
            }
        }

        /// <summary>
        /// Stored without a length or format check.
        /// </summary>
        private string codicepa;
        public string CodicePA
        {
            get { return this.codicepa; }
            set
            {
                this.codicepa = value;
                OnPropertyChanged("CodicePA");
            }
        }

        /// <summary>
        /// Non-nullable, so it starts as false. The name suggests it marks the record for selection
        /// in a list, but nothing in this class reads it.
        /// </summary>
        private bool swselezione;
        public bool swSelezione
        {
            get { return this.swselezione; }
            set
            {
                this.swselezione = value;
                OnPropertyChanged("swSelezione");
            }
        }

        /// <summary>
        /// Non-nullable, so it starts at 0. It does not take part in any total here.
        /// </summary>
        private decimal importosplit;
        public decimal ImportoSplit
        {
            get { return this.importosplit; }
            set
            {
                this.importosplit = value;
                OnPropertyChanged("ImportoSplit");
            }
        }

        /// <summary>
        /// Free string, with no length mark and no validation.
        /// </summary>
        private string protocolloiva;
        public string ProtocolloIva
        {
            get { return this.protocolloiva; }
            set
            {
                this.protocolloiva = value;
                OnPropertyChanged("ProtocolloIva");
            }
        }

    }
}
