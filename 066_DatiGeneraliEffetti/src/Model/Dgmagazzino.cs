/*
 * Holds one settings record whose values live in private nullable fields. Each field is exposed by
 * a property that stores the value and then calls the inherited OnPropertyChanged with a string
 * naming that property. Nullable types let every setting except Id stay unset, so a missing value
 * is null rather than zero or false. Attributes from Libreria declare integer-digit, decimal-digit
 * or length limits on most properties, but nothing in this class reads them. Validation runs
 * through the IDataErrorInfo indexer, which checks only Id and also sets the inherited IsValid
 * flag on every query.
 */
using Libreria;
using System.ComponentModel;

namespace DatiGeneraliEffetti.Model
{
    /// <summary>
    /// One record of general settings: bill and direct-debit fees, fee brackets, decimal places,
    /// barcode layout, account counters and causals. Every property raises a change notice under
    /// bridator own name, so bindings refresh after each set.
    /// </summary>
    public class Dgmagazzino : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Backing fields, one per property. Within this class each field is touched only by its
        /// own property, so assigning the property, not the field, is what raises the notice. The
        /// id field stays 0 until it is assigned, and the indexer treats 0 as missing.
        /// </summary>
        private int id;
        private decimal? speserbscaglione01;
        private decimal? speserbscaglione02;
        private decimal? speserbscaglione03;
        private decimal? speserbspese01;
        private decimal? speserbspese02;
        private decimal? speserbspese03;
        private decimal? speserbstessabanca;
        private decimal? speserbaltrabanca;
        private decimal? speseridstessabanca;
        private decimal? speseridaltrabanca;
        private decimal? spesetr;
        private string codiceivaarticoli;
        /// <summary>
        /// The byte? fields hold whole numbers from 0 to 255, or null when unset.
        /// </summary>
        private byte? cifredecimaliquantita;
        private byte? cifredecimaliprezzo;
        private decimal? valoreaccise;
        private byte? barcodeean13prefisso;
        private byte? barcodeean13produttore;
        private byte? barcodeean13taglia;
        private byte? barcodeean13variante;
        private byte? barcodeean13colore;
        private bool? utilizzosezionali;
        /// <summary>
        /// short? holds any four-digit year with room to spare, since short reaches 32767.
        /// </summary>
        private short? annoultimachiusura;
        private string tipocostoultimovisualizzato;
        private string codificacostoultimo;
        /// <summary>
        /// The bool? flags have three states, so null (never set) stays distinct from false.
        /// </summary>
        private bool? swaggiornaprezzinetti;
        private string costoultimoprezzoarticolo;
        private bool? swattivazionecontatorearticoli;
        private int? nrcifrecontatorearticoli;
        private string suffissocontatorearticoli;
        private bool? swproduttorecontatorearticoli;
        private bool? swgruppomercecontatorearticoli;
        private bool? swstampadescrizioneaggiuntivaarticolidoc;
        private string passwordfido;
        private int? idcausalepresentazionedistinta;
        private int? idcausaleincassodistinta;
        private int? idcausaleaccreditodistinta;
        private int? idcausaleinsolutoefetto;
        private int? iddocumentovenditabanco;
        private bool? swvenditabancoprimaincasso;
        private bool? swvuotisenzadestinazioni;
        private bool? swbloccoarticolifineutilizzo;
        private byte? cifredecimaliprezzoivato;
        private bool? swstampalocalitafrazionedocumenti;
        private string stampareferentedocumenti;
        private bool? swarticoloprezzoivato;
        private bool? swvenditabancoarticoli;
        private bool? swscontoaccise;
        private string codiceivaesenzioneaccise;
        private byte? cifredecimalivaloriaccise;
        private bool? swpresenzadepositopredefinito;
        private bool? swultimoprezzovendita;
        private bool? swlottichiusuracarico;
        private bool? swlottoautomatico;
        private bool? swstampaetichettearticolo;
        private bool? swbarcodecaricolotti;
        private string schemarid;
        private string tipologiaaddebitorid;

        /// <summary>
        /// Every setter stores the value first and then raises the notice, so a listener that reads
        /// the property in its handler already sees the new value. There is no equality check, so
        /// assigning the same value again still raises the notice. Each name string must match its
        /// property name exactly, case included, or bindings to that property stop refreshing.
        /// </summary>
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }

        /// <summary>
        /// The three bracket properties carry CifreIntere(9), while the fee properties after them
        /// carry CifreIntere(3). All six share CifreDecimali(2), so the brackets and the fees are
        /// declared with different integer limits but the same two decimals.
        /// </summary>
        [CifreIntere(9)]
        [CifreDecimali(2)]
        public decimal? SpeseRBScaglione01 { get => speserbscaglione01; set { speserbscaglione01 = value; OnPropertyChanged("SpeseRBScaglione01"); } }

        [CifreIntere(9)]
        [CifreDecimali(2)]
        public decimal? SpeseRBScaglione02 { get => speserbscaglione02; set { speserbscaglione02 = value; OnPropertyChanged("SpeseRBScaglione02"); } }

        [CifreIntere(9)]
        [CifreDecimali(2)]
        public decimal? SpeseRBScaglione03 { get => speserbscaglione03; set { speserbscaglione03 = value; OnPropertyChanged("SpeseRBScaglione03"); } }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? SpeseRBSpese01 { get => speserbspese01; set { speserbspese01 = value; OnPropertyChanged("SpeseRBSpese01"); } }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? SpeseRBSpese02 { get => speserbspese02; set { speserbspese02 = value; OnPropertyChanged("SpeseRBSpese02"); } }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? SpeseRBSpese03 { get => speserbspese03; set { speserbspese03 = value; OnPropertyChanged("SpeseRBSpese03"); } }

        /// <summary>
        /// Same-bank and other-bank fees are stored separately for RB and for RID. That gives four
        /// independent values, with no link between them in this class.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? SpeseRBStessaBanca { get => speserbstessabanca; set { speserbstessabanca = value; OnPropertyChanged("SpeseRBStessaBanca"); } }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? SpeseRBAltraBanca { get => speserbaltrabanca; set { speserbaltrabanca = value; OnPropertyChanged("SpeseRBAltraBanca"); } }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? SpeseRIDStessaBanca { get => speseridstessabanca; set { speseridstessabanca = value; OnPropertyChanged("SpeseRIDStessaBanca"); } }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? SpeseRIDAltraBanca { get => speseridaltrabanca; set { speseridaltrabanca = value; OnPropertyChanged("SpeseRIDAltraBanca"); } }

        /// <summary>
        /// SpeseTR carries CifreIntere(2), one digit fewer than the other fees' 3, with the same
        /// two decimals.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? SpeseTR { get => spesetr; set { spesetr = value; OnPropertyChanged("SpeseTR"); } }

        /// <summary>
        /// LunghezzaMax is only declared here. The setter itself neither cuts nor rejects a longer
        /// string, so whatever is assigned is held and notified as is.
        /// </summary>
        [LunghezzaMax(10)]
        public string CodiceIvaArticoli { get => codiceivaarticoli; set { codiceivaarticoli = value; OnPropertyChanged("CodiceIvaArticoli"); } }

        /// <summary>
        /// Digit-count settings are byte? declared with CifreIntere(1), and null leaves the count
        /// unset.
        /// </summary>
        [CifreIntere(1)]
        public byte? CifreDecimaliQuantita { get => cifredecimaliquantita; set { cifredecimaliquantita = value; OnPropertyChanged("CifreDecimaliQuantita"); } }

        [CifreIntere(1)]
        public byte? CifreDecimaliPrezzo { get => cifredecimaliprezzo; set { cifredecimaliprezzo = value; OnPropertyChanged("CifreDecimaliPrezzo"); } }

        /// <summary>
        /// The blank line after the attributes does not detach them: CifreIntere(1) and
        /// CifreDecimali(5) still apply to ValoreAccise. Its five declared decimals are more than
        /// any other amount in this class.
        /// </summary>
        [CifreIntere(1)]
        [CifreDecimali(5)]

        public decimal? ValoreAccise { get => valoreaccise; set { valoreaccise = value; OnPropertyChanged("ValoreAccise"); } }
        #region BarcodeEAN
        /// <summary>
        /// The prefix carries CifreIntere(2), and each of the other four barcode parts carries
        /// CifreIntere(1). The five values are stored independently of each other.
        /// </summary>
        [CifreIntere(2)]
        public byte? BarCodeEAN13Prefisso { get => barcodeean13prefisso; set { barcodeean13prefisso = value; OnPropertyChanged("BarCodeEAN13Prefisso"); } }

        [CifreIntere(1)]
        public byte? BarCodeEAN13Produttore { get => barcodeean13produttore; set { barcodeean13produttore = value; OnPropertyChanged("BarCodeEAN13Produttore"); } }

        [CifreIntere(1)]
        public byte? BarCodeEAN13Taglia { get => barcodeean13taglia; set { barcodeean13taglia = value; OnPropertyChanged("BarCodeEAN13Taglia"); } }

        [CifreIntere(1)]
        public byte? BarCodeEAN13Variante { get => barcodeean13variante; set { barcodeean13variante = value; OnPropertyChanged("BarCodeEAN13Variante"); } }

        [CifreIntere(1)]
        public byte? BarCodeEAN13Colore { get => barcodeean13colore; set { barcodeean13colore = value; OnPropertyChanged("BarCodeEAN13Colore"); } }
        #endregion

        public bool? UtilizzoSezionali { get => utilizzosezionali; set { utilizzosezionali = value; OnPropertyChanged("UtilizzoSezionali"); } }

        /// <summary>
        /// CifreIntere(4) declares four digits, which short? holds comfortably.
        /// </summary>
        [CifreIntere(4)]
        public short? AnnoUltimaChiusura { get => annoultimachiusura; set { annoultimachiusura = value; OnPropertyChanged("AnnoUltimaChiusura"); } }

        /// <summary>
        /// LunghezzaMax(1) declares a one-character value.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoCostoUltimoVisualizzato { get => tipocostoultimovisualizzato; set { tipocostoultimovisualizzato = value; OnPropertyChanged("TipoCostoUltimoVisualizzato"); } }

        [LunghezzaMax(10)]
        public string CodificaCostoUltimo { get => codificacostoultimo; set { codificacostoultimo = value; OnPropertyChanged("CodificaCostoUltimo"); } }

        /// <summary>
        /// The properties prefixed sw are bool? flags. Their notice strings keep the lowercase sw,
        /// and bindings must match that casing.
        /// </summary>
        public bool? swAggiornaPrezziNetti { get => swaggiornaprezzinetti;
            set { swaggiornaprezzinetti = value; OnPropertyChanged("swAggiornaPrezziNetti"); } }

        [LunghezzaMax(2)]
        public string CostoUltimoPrezzoArticolo { get => costoultimoprezzoarticolo;
            set { costoultimoprezzoarticolo = value; OnPropertyChanged("CostoUltimoPrezzoArticolo"); } }

        public bool? swAttivazioneContatoreArticoli { get => swattivazionecontatorearticoli;
            set { swattivazionecontatorearticoli = value; OnPropertyChanged("swAttivazioneContatoreArticoli"); } }

        /// <summary>
        /// int? with CifreIntere(2), so the counter width is declared with at most two integer
        /// digits.
        /// </summary>
        [CifreIntere(2)]
        public int? NrCifreContatoreArticoli { get => nrcifrecontatorearticoli;
            set { nrcifrecontatorearticoli = value; OnPropertyChanged("NrCifreContatoreArticoli"); } }

        /// <summary>
        /// LunghezzaMax(5) declares at most five characters for the suffix.
        /// </summary>
        [LunghezzaMax(5)]
        public string SuffissoContatoreArticoli { get => suffissocontatorearticoli;
            set { suffissocontatorearticoli = value; OnPropertyChanged("SuffissoContatoreArticoli"); } }

        public bool? swProduttoreContatoreArticoli { get => swproduttorecontatorearticoli;
            set { swproduttorecontatorearticoli = value; OnPropertyChanged("swProduttoreContatoreArticoli"); } }

        public bool? swGruppoMerceContatoreArticoli { get => swgruppomercecontatorearticoli;
            set { swgruppomercecontatorearticoli = value; OnPropertyChanged("swGruppoMerceContatoreArticoli"); } }

        /// <summary>
        /// Note the lowercase d in Stampadescrizione. The notice string repeats it, so bindings
        /// must use the same casing.
        /// </summary>
        public bool? swStampadescrizioneAggiuntivaArticoliDoc { get => swstampadescrizioneaggiuntivaarticolidoc;
            set { swstampadescrizioneaggiuntivaarticolidoc = value; OnPropertyChanged("swStampadescrizioneAggiuntivaArticoliDoc"); } }

        [LunghezzaMax(15)]
        public string PasswordFido { get => passwordfido;
            set { passwordfido = value; OnPropertyChanged("PasswordFido"); } }

        /// <summary>
        /// These four causal references are int?, so null leaves a causal unset. The view model
        /// exposes a list of Causalicontabili, whose Id is also int, alongside them.
        /// </summary>
        public int? IdCausalePresentazioneDistinta { get => idcausalepresentazionedistinta;
            set { idcausalepresentazionedistinta = value; OnPropertyChanged("IdCausalePresentazioneDistinta"); } }

        public int? IdCausaleIncassoDistinta { get => idcausaleincassodistinta;
            set { idcausaleincassodistinta = value; OnPropertyChanged("IdCausaleIncassoDistinta"); } }

        public int? IdCausaleAccreditoDistinta { get => idcausaleaccreditodistinta;
            set { idcausaleaccreditodistinta = value; OnPropertyChanged("IdCausaleAccreditoDistinta"); } }

        /// <summary>
        /// Efetto is spelled with one f here and in the notice string, and bindings must use this
        /// spelling.
        /// </summary>
        public int? IdCausaleInsolutoEfetto { get => idcausaleinsolutoefetto;
            set { idcausaleinsolutoefetto = value; OnPropertyChanged("IdCausaleInsolutoEfetto"); } }

        public int? IdDocumentoVenditaBanco { get => iddocumentovenditabanco;
            set { iddocumentovenditabanco = value; OnPropertyChanged("IdDocumentoVenditaBanco"); } }

        public bool? swVenditaBancoPrimaIncasso { get => swvenditabancoprimaincasso;
            set { swvenditabancoprimaincasso = value; OnPropertyChanged("swVenditaBancoPrimaIncasso"); } }

        public bool? swVuotiSenzaDestinazioni { get => swvuotisenzadestinazioni;
            set { swvuotisenzadestinazioni = value; OnPropertyChanged("swVuotiSenzaDestinazioni"); } }

        public bool? swBloccoArticoliFineUtilizzo { get => swbloccoarticolifineutilizzo;
            set { swbloccoarticolifineutilizzo = value; OnPropertyChanged("swBloccoArticoliFineUtilizzo"); } }

        /// <summary>
        /// This count is kept apart from CifreDecimaliPrezzo, so the two counts can differ.
        /// </summary>
        [CifreIntere(1)]
        public byte? CifreDecimaliPrezzoIvato { get => cifredecimaliprezzoivato;
            set { cifredecimaliprezzoivato = value; OnPropertyChanged("CifreDecimaliPrezzoIvato"); } }

        public bool? swStampaLocalitaFrazioneDocumenti { get => swstampalocalitafrazionedocumenti;
            set { swstampalocalitafrazionedocumenti = value; OnPropertyChanged("swStampaLocalitaFrazioneDocumenti"); } }

        [LunghezzaMax(2)]
        public string StampaReferenteDocumenti { get => stampareferentedocumenti;
            set { stampareferentedocumenti = value; OnPropertyChanged("StampaReferenteDocumenti"); } }

        public bool? swArticoloPrezzoIvato { get => swarticoloprezzoivato;
            set { swarticoloprezzoivato = value; OnPropertyChanged("swArticoloPrezzoIvato"); } }

        public bool? swVenditaBancoArticoli { get => swvenditabancoarticoli;
            set { swvenditabancoarticoli = value; OnPropertyChanged("swVenditaBancoArticoli"); } }

        public bool? swScontoAccise { get => swscontoaccise;
            set { swscontoaccise = value; OnPropertyChanged("swScontoAccise"); } }

        [LunghezzaMax(10)]
        public string CodiceIvaEsenzioneAccise { get => codiceivaesenzioneaccise; set { codiceivaesenzioneaccise = value; OnPropertyChanged("CodiceIvaEsenzioneAccise"); } }

        /// <summary>
        /// CifreDecimaliValoriAccise is a separate byte? count, unrelated in this class to the five
        /// decimals declared on ValoreAccise.
        /// </summary>
        [CifreIntere(1)]
        public byte? CifreDecimaliValoriAccise { get => cifredecimalivaloriaccise;
            set { cifredecimalivaloriaccise = value; OnPropertyChanged("CifreDecimaliValoriAccise"); } }

        public bool? swPresenzaDepositoPredefinito { get => swpresenzadepositopredefinito;
            set { swpresenzadepositopredefinito = value; OnPropertyChanged("swPresenzaDepositoPredefinito"); } }

        public bool? swUltimoPrezzoVendita { get => swultimoprezzovendita;
            set { swultimoprezzovendita = value; OnPropertyChanged("swUltimoPrezzoVendita"); } }

        public bool? swLottiChiusuraCarico { get => swlottichiusuracarico;
            set { swlottichiusuracarico = value; OnPropertyChanged("swLottiChiusuraCarico"); } }

        public bool? swLottoAutomatico { get => swlottoautomatico;
            set { swlottoautomatico = value; OnPropertyChanged("swLottoAutomatico"); } }

        public bool? swStampaEtichetteArticolo { get => swstampaetichettearticolo;
            set { swstampaetichettearticolo = value; OnPropertyChanged("swStampaEtichetteArticolo"); } }

        public bool? swBarcodeCaricoLotti { get => swbarcodecaricolotti;
            set { swbarcodecaricolotti = value; OnPropertyChanged("swBarcodeCaricoLotti"); } }

        #region RID
        /// <summary>
        /// The view model's lists offer the codes CORE and B2B for the schema and FRST, RCUR, FNAL
        /// and OOFF for the debit type, all of which fit LunghezzaMax(4). The Non gestito entry in
        /// each list has a null code.
        /// </summary>
        [LunghezzaMax(4)]
        public string SchemaRid { get => schemarid;
            set { schemarid = value; OnPropertyChanged("SchemaRid"); } }

        [LunghezzaMax(4)]
        public string TipologiaAddebitoRid { get => tipologiaaddebitorid;
            set { tipologiaaddebitorid = value; OnPropertyChanged("TipologiaAddebitoRid"); } }
        #endregion
        /// <summary>
        /// This always returns null, so no record-level error is reported; messages come only
        /// through the indexer.
        /// </summary>
        public string Error { get { return null; } }

        /// <summary>
        /// The IDataErrorInfo indexer is queried by column name. Each call first sets IsValid to
        /// true and then to false if Id is 0, so IsValid depends only on Id and every query leaves
        /// it the same whatever the column. Only the Id column gets the message. For example, with
        /// Id 0, column SpeseTR gives IsValid false and returns null, while column Id returns Campo
        /// obbligatorio. With Id 7, IsValid is true and the result is null for any column.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string _TestForError = "Campo obbligatorio";
                string result = null;
                if (this.Id == 0) { IsValid = false; if (columnName == "Id") result = _TestForError; };
                return result;
            }
        }
    }
}
