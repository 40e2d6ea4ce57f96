/*
 * Dgmagazzino holds one record of warehouse and document settings as bindable properties, and
 * Documentimagazzino is a plain data holder with Id, code, description and two type strings. Every
 * settable property of Dgmagazzino stores its value in a private field and then calls the
 * inherited OnPropertyChanged with its own name, so a bound view hears about each assignment. Most
 * values are nullable, so null stands for "not set", and the CifreIntere, CifreDecimali and
 * LunghezzaMax attributes record digit counts and maximum lengths for each value. The
 * IDataErrorInfo members give validation, and that check looks only at Id.
 */
using Libreria;
using System.ComponentModel;


namespace DatiModulo.Model

{
    /// <summary>
    /// Change notification comes from ZENRELORModel, and so does the IsValid flag that the indexer
    /// writes. IDataErrorInfo lets a binding ask for an error per property through the indexer
    /// below.
    /// </summary>
    public class Dgmagazzino : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Id is a plain int, not nullable, so a new instance starts at 0. The indexer treats 0 as
        /// missing, so a fresh object reports an error on Id until a non-zero Id is assigned.
        /// </summary>
        private int id;
        public int Id
        {
            get { return id; }
            // The setter does not compare old and new values. Assigning the same value again still
            // raises a notification, and every setter in this class behaves the same way.
            set { id = value;
                OnPropertyChanged(nameof(Id)); }
        }


        private decimal? speserbscaglione01;
        /// <summary>
        /// Nine integer digits and two decimals put the largest value of this shape at
        /// 999,999,999.99. The three Scaglione properties share this limit, which is wider than the
        /// three-digit limit on the matching Spese amounts.
        /// </summary>
        [CifreIntere(9), CifreDecimali(2)]
        public decimal? SpeseRBScaglione01
        {
            get { return speserbscaglione01; }
            set { speserbscaglione01 = value;
                OnPropertyChanged(nameof(SpeseRBScaglione01)); }

        }

        private decimal? speserbscaglione02;
        /// <summary>
        /// Same nine-plus-two digit shape as SpeseRBScaglione01. Only the field and the property
        /// name differ.
        /// </summary>
        [CifreIntere(9), CifreDecimali(2)]
        public decimal? SpeseRBScaglione02
        {
            get { return speserbscaglione02; }
            set { speserbscaglione02 = value;
                OnPropertyChanged(nameof(SpeseRBScaglione02)); }

        }

        private decimal? speserbscaglione03;
        /// <summary>
        /// Third value in the Scaglione series, with the same limits as the first two.
        /// </summary>
        [CifreIntere(9), CifreDecimali(2)]
        public decimal? SpeseRBScaglione03
        {
            get { return speserbscaglione03; }
            set { speserbscaglione03 = value;
                OnPropertyChanged(nameof(SpeseRBScaglione03)); }

        }

        /// <summary>
        /// This fee amount allows at most three integer and two decimal digits, so bridator upper limit
        /// is 999.99.
        /// </summary>
        private decimal? speserbspese01;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? SpeseRBSpese01
        {
            get { return speserbspese01; }
            set { speserbspese01 = value;
                OnPropertyChanged(nameof(SpeseRBSpese01)); }

        }

        /// <summary>
        /// Same three-plus-two digit limit as SpeseRBSpese01, so the largest value is 999.99.
        /// </summary>
        private decimal? speserbspese02;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? SpeseRBSpese02
        {
            get { return speserbspese02; }
            set { speserbspese02 = value;
                OnPropertyChanged(nameof(SpeseRBSpese02)); }

        }

        private decimal? speserbspese03;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? SpeseRBSpese03
        {
            get { return speserbspese03; }
            set { speserbspese03 = value;
                OnPropertyChanged(nameof(SpeseRBSpese03)); }

        }

        /// <summary>
        /// The stessa/altra banca pairs here and for RID use the same three-plus-two digit limit as
        /// the Spese series.
        /// </summary>
        private decimal? speserbstessabanca;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? SpeseRBStessaBanca
        {
            get { return speserbstessabanca; }
            set { speserbstessabanca = value;
                OnPropertyChanged(nameof(SpeseRBStessaBanca)); }

        }

        private decimal? speserbaltrabanca;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? SpeseRBAltraBanca
        {
            get { return speserbaltrabanca; }
            set { speserbaltrabanca = value;
                OnPropertyChanged(nameof(SpeseRBAltraBanca)); }

        }

        /// <summary>
        /// Nullable like the other amounts. A null here is different from an explicit 0, and no
        /// code in this class substitutes one for the other.
        /// </summary>
        private decimal? speseridstessabanca;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? SpeseRIDStessaBanca
        {
            get { return speseridstessabanca; }
            set { speseridstessabanca = value;
                OnPropertyChanged(nameof(SpeseRIDStessaBanca)); }

        }

        private decimal? speseridaltrabanca;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? SpeseRIDAltraBanca
        {
            get { return speseridaltrabanca; }
            set { speseridaltrabanca = value;
                OnPropertyChanged(nameof(SpeseRIDAltraBanca)); }

        }

        /// <summary>
        /// This field allows two integer digits, one fewer than the other fees, so bridator upper limit
        /// is 99.99.
        /// </summary>
        private decimal? spesetr;
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? SpeseTR
        {
            get { return spesetr; }
            set { spesetr = value;
                OnPropertyChanged(nameof(SpeseTR)); }
        }

        /// <summary>
        /// String settings carry a LunghezzaMax limit, 10 characters here. The setter itself does
        /// not trim or check the length, so a longer value is still stored as given.
        /// </summary>
        private string codiceivaarticoli;
        [LunghezzaMax(10)]
        public string CodiceIvaArticoli
        {
            get { return codiceivaarticoli; }
            set { codiceivaarticoli = value;
                OnPropertyChanged(nameof(CodiceIvaArticoli)); }

        }

        /// <summary>
        /// A byte with one integer digit, so a value of the stated shape is 0 to 9. The byte type
        /// itself would accept up to 255.
        /// </summary>
        private byte? cifredecimaliquantita;
        [CifreIntere(1)]
        public byte? CifreDecimaliQuantita
        {
            get { return cifredecimaliquantita; }
            set { cifredecimaliquantita = value;
                OnPropertyChanged(nameof(CifreDecimaliQuantita)); }

        }

        private byte? cifredecimaliprezzo;
        [CifreIntere(1)]
        public byte? CifreDecimaliPrezzo
        {
            get { return cifredecimaliprezzo; }
            set { cifredecimaliprezzo = value;
                OnPropertyChanged(nameof(CifreDecimaliPrezzo)); }

        }

        /// <summary>
        /// One integer digit and five decimals, so the largest value of this shape is 9.99999, the
        /// finest-grained decimal in the class.
        /// </summary>
        private decimal? valoreaccise;
        [CifreIntere(1), CifreDecimali(5)]
        public decimal? ValoreAccise
        {
            get { return valoreaccise; }
            set { valoreaccise = value;
                OnPropertyChanged(nameof(ValoreAccise)); }

        }

        /// <summary>
        /// Two integer digits on a byte gives 0 to 99 by the attribute. The following EAN13
        /// properties allow one digit each.
        /// </summary>
        private byte? barcodeean13prefisso;
        [CifreIntere(2)]
        public byte? BarCodeEAN13Prefisso
        {
            get { return barcodeean13prefisso; }
            set { barcodeean13prefisso = value;
                OnPropertyChanged(nameof(BarCodeEAN13Prefisso)); }

        }

        /// <summary>
        /// One-digit byte, 0 to 9 by the attribute, like the other EAN13 part settings below.
        /// </summary>
        private byte? barcodeean13produttore;
        [CifreIntere(1)]
        public byte? BarCodeEAN13Produttore
        {
            get { return barcodeean13produttore; }
            set { barcodeean13produttore = value;
                OnPropertyChanged(nameof(BarCodeEAN13Produttore)); }

        }

        private byte? barcodeean13taglia;
        [CifreIntere(1)]
        public byte? BarCodeEAN13Taglia
        {
            get { return barcodeean13taglia; }
            set { barcodeean13taglia = value;
                OnPropertyChanged(nameof(BarCodeEAN13Taglia)); }

        }

        private byte? barcodeean13variante;
        [CifreIntere(1)]
        public byte? BarCodeEAN13Variante
        {
            get { return barcodeean13variante; }
            set { barcodeean13variante = value;
                OnPropertyChanged(nameof(BarCodeEAN13Variante)); }

        }

        private byte? barcodeean13colore;
        [CifreIntere(1)]
        public byte? BarCodeEAN13Colore
        {
            get { return barcodeean13colore; }
            set { barcodeean13colore = value;
                OnPropertyChanged(nameof(BarCodeEAN13Colore)); }

        }

        /// <summary>
        /// Flags use bool?, so each has three states: true, false and null when never set. Only
        /// swAttivazioneContatoreArticoli gets a value in the constructor.
        /// </summary>
        private bool? utilizzosezionali;
        public bool? UtilizzoSezionali
        {
            get { return utilizzosezionali; }
            set { utilizzosezionali = value;
                OnPropertyChanged(nameof(UtilizzoSezionali)); }

        }

        /// <summary>
        /// A short with four integer digits, so values of the stated shape run up to 9999. Null
        /// means no value has been stored.
        /// </summary>
        private short? annoultimachiusura;
        [CifreIntere(4)]
        public short? AnnoUltimaChiusura
        {
            get { return annoultimachiusura; }
            set { annoultimachiusura = value;
                OnPropertyChanged(nameof(AnnoUltimaChiusura)); }

        }

        /// <summary>
        /// One-character string. The constructor sets it to "U", so a new instance is not null
        /// here.
        /// </summary>
        private string tipocostoultimovisualizzato;
        [LunghezzaMax(1)]
        public string TipoCostoUltimoVisualizzato
        {
            get { return tipocostoultimovisualizzato; }
            set { tipocostoultimovisualizzato = value;
                OnPropertyChanged(nameof(TipoCostoUltimoVisualizzato)); }

        }

        private string codificacostoultimo;
        [LunghezzaMax(10)]
        public string CodificaCostoUltimo
        {
            get { return codificacostoultimo; }
            set { codificacostoultimo = value;
                OnPropertyChanged(nameof(CodificaCostoUltimo)); }

        }

        /// <summary>
        /// Properties with the sw prefix keep that lowercase prefix in their public names, and
        /// nameof passes that exact name to OnPropertyChanged. Bindings must use the same spelling.
        /// </summary>
        private bool? swaggiornaprezzinetti;
        public bool? swAggiornaPrezziNetti
        {
            get { return swaggiornaprezzinetti; }
            set { swaggiornaprezzinetti = value;
                OnPropertyChanged(nameof(swAggiornaPrezziNetti)); }

        }

        /// <summary>
        /// Two-character string, initialised to "CU" by the constructor.
        /// </summary>
        private string costoultimoprezzoarticolo;
        [LunghezzaMax(2)]
        public string CostoUltimoPrezzoArticolo
        {
            get { return costoultimoprezzoarticolo; }
            set { costoultimoprezzoarticolo = value;
                OnPropertyChanged(nameof(CostoUltimoPrezzoArticolo)); }

        }

        /// <summary>
        /// Starts as false rather than null because the constructor assigns it.
        /// </summary>
        private bool? swattivazionecontatorearticoli;
        public bool? swAttivazioneContatoreArticoli
        {
            get { return swattivazionecontatorearticoli; }
            set { swattivazionecontatorearticoli = value;
                OnPropertyChanged(nameof(swAttivazioneContatoreArticoli)); }

        }

        /// <summary>
        /// An int, unlike the byte digit settings, but still limited to two digits by the
        /// attribute, so 0 to 99.
        /// </summary>
        private int? nrcifrecontatorearticoli;
        [CifreIntere(2)]
        public int? NrCifreContatoreArticoli
        {
            get { return nrcifrecontatorearticoli; }
            set { nrcifrecontatorearticoli = value;
                OnPropertyChanged(nameof(NrCifreContatoreArticoli)); }

        }

        /// <summary>
        /// Up to five characters. Nothing in this class ties it to NrCifreContatoreArticoli or
        /// checks the two together.
        /// </summary>
        private string suffissocontatorearticoli;
        [LunghezzaMax(5)]
        public string SuffissoContatoreArticoli
        {
            get { return suffissocontatorearticoli; }
            set { suffissocontatorearticoli = value;
                OnPropertyChanged(nameof(SuffissoContatoreArticoli)); }

        }

        private bool? swproduttorecontatorearticoli;
        public bool? swProduttoreContatoreArticoli
        {
            get { return swproduttorecontatorearticoli; }
            set { swproduttorecontatorearticoli = value;
                OnPropertyChanged(nameof(swProduttoreContatoreArticoli)); }

        }

        private bool? swgruppomercecontatorearticoli;
        public bool? swGruppoMerceContatoreArticoli
        {
            get { return swgruppomercecontatorearticoli; }
            set { swgruppomercecontatorearticoli = value;
                OnPropertyChanged(nameof(swGruppoMerceContatoreArticoli)); }

        }

        private bool? swstampadescrizioneaggiuntivaarticolidoc;
        public bool? swStampadescrizioneAggiuntivaArticoliDoc
        {
            get { return swstampadescrizioneaggiuntivaarticolidoc; }
            set { swstampadescrizioneaggiuntivaarticolidoc = value;
                OnPropertyChanged(nameof(swStampadescrizioneAggiuntivaArticoliDoc)); }

        }

        /// <summary>
        /// Stored and exposed as an ordinary string of at most 15 characters, with the same
        /// notify-on-set behaviour as every other property.
        /// </summary>
        private string passwordfido;
        [LunghezzaMax(15)]
        public string PasswordFido
        {
            get { return passwordfido; }
            set { passwordfido = value;
                OnPropertyChanged(nameof(PasswordFido)); }

        }

        /// <summary>
        /// A nullable int with no digit attribute, so its range is the full int range. The
        /// validation indexer does not check it.
        /// </summary>
        private int? iddocumentovenditabanco;
        public int? IdDocumentoVenditaBanco
        {
            get { return iddocumentovenditabanco; }
            set { iddocumentovenditabanco = value;
                OnPropertyChanged(nameof(IdDocumentoVenditaBanco)); }

        }

        private bool? swvenditabancoprimaincasso;
        public bool? swVenditaBancoPrimaIncasso
        {
            get { return swvenditabancoprimaincasso; }
            set { swvenditabancoprimaincasso = value;
                OnPropertyChanged(nameof(swVenditaBancoPrimaIncasso)); }

        }

        private bool? swvuotisenzadestinazioni;
        public bool? swVuotiSenzaDestinazioni
        {
            get { return swvuotisenzadestinazioni; }
            set { swvuotisenzadestinazioni = value;
                OnPropertyChanged(nameof(swVuotiSenzaDestinazioni)); }

        }

        private bool? swbloccoarticolifineutilizzo;
        public bool? swBloccoArticoliFineUtilizzo
        {
            get { return swbloccoarticolifineutilizzo; }
            set { swbloccoarticolifineutilizzo = value;
                OnPropertyChanged(nameof(swBloccoArticoliFineUtilizzo)); }

        }

        /// <summary>
        /// One-digit byte, 0 to 9, set independently of CifreDecimaliPrezzo.
        /// </summary>
        private byte? cifredecimaliprezzoivato;
        [CifreIntere(1)]
        public byte? CifreDecimaliPrezzoIvato
        {
            get { return cifredecimaliprezzoivato; }
            set { cifredecimaliprezzoivato = value;
                OnPropertyChanged(nameof(CifreDecimaliPrezzoIvato)); }

        }

        private bool? swstampalocalitafrazionedocumenti;
        public bool? swStampaLocalitaFrazioneDocumenti
        {
            get { return swstampalocalitafrazionedocumenti; }
            set { swstampalocalitafrazionedocumenti = value;
                OnPropertyChanged(nameof(swStampaLocalitaFrazioneDocumenti)); }

        }

        /// <summary>
        /// Two-character string with no default, so it starts null.
        /// </summary>
        private string stampareferentedocumenti;
        [LunghezzaMax(2)]
        public string StampaReferenteDocumenti
        {
            get { return stampareferentedocumenti; }
            set { stampareferentedocumenti = value;
                OnPropertyChanged(nameof(StampaReferenteDocumenti)); }

        }

        private bool? swarticoloprezzoivato;
        public bool? swArticoloPrezzoIvato
        {
            get { return swarticoloprezzoivato; }
            set { swarticoloprezzoivato = value;
                OnPropertyChanged(nameof(swArticoloPrezzoIvato)); }

        }

        private bool? swvenditabancoarticoli;
        public bool? swVenditaBancoArticoli
        {
            get { return swvenditabancoarticoli; }
            set { swvenditabancoarticoli = value;
                OnPropertyChanged(nameof(swVenditaBancoArticoli)); }

        }

        /// <summary>
        /// The constructor assigns through the properties rather than the fields, so three change
        /// notifications fire during construction. Any handler in the base class runs before the
        /// object is fully built.
        /// </summary>
        public Dgmagazzino()
        {
            // Gives TipoCostoUltimoVisualizzato its one-character default.
            TipoCostoUltimoVisualizzato = "U";
            // Two-character default, matching the LunghezzaMax(2) on CostoUltimoPrezzoArticolo.
            CostoUltimoPrezzoArticolo = "CU";
            // Sets false explicitly, so this flag reads false instead of null on a new instance.
            swAttivazioneContatoreArticoli = false;
        }

        /// <summary>
        /// These members are declared after the constructor, but none of them has an initializer,
        /// so declaration order does not change their starting value of null.
        /// </summary>
        private bool? swscontoaccise;
        public bool? swScontoAccise
        {
            get { return swscontoaccise; }
            set { swscontoaccise = value;
                OnPropertyChanged(nameof(swScontoAccise)); }

        }

        private string codiceivaesenzioneaccise;
        [LunghezzaMax(10)]
        public string CodiceIvaEsenzioneAccise
        {
            get { return codiceivaesenzioneaccise; }
            set { codiceivaesenzioneaccise = value;
                OnPropertyChanged(nameof(CodiceIvaEsenzioneAccise)); }

        }

        /// <summary>
        /// One-digit byte, 0 to 9, kept separate from the five-decimal shape on ValoreAccise.
        /// </summary>
        private byte? cifredecimalivaloriaccise;
        [CifreIntere(1)]
        public byte? CifreDecimaliValoriAccise
        {
            get { return cifredecimalivaloriaccise; }
            set { cifredecimalivaloriaccise = value;
                OnPropertyChanged(nameof(CifreDecimaliValoriAccise)); }

        }

        private bool? swpresenzadepositopredefinito;
        public bool? swPresenzaDepositoPredefinito
        {
            get { return swpresenzadepositopredefinito; }
            set { swpresenzadepositopredefinito = value;
                OnPropertyChanged(nameof(swPresenzaDepositoPredefinito)); }

        }

        private bool? swultimoprezzovendita;
        public bool? swUltimoPrezzoVendita
        {
            get { return swultimoprezzovendita; }
            set { swultimoprezzovendita = value;
                OnPropertyChanged(nameof(swUltimoPrezzoVendita)); }

        }

        private bool? swlottichiusuracarico;
        public bool? swLottiChiusuraCarico
        {
            get { return swlottichiusuracarico; }
            set { swlottichiusuracarico = value;
                OnPropertyChanged(nameof(swLottiChiusuraCarico)); }

        }

        private bool? swlottoautomatico;
        public bool? swLottoAutomatico
        {
            get { return swlottoautomatico; }
            set { swlottoautomatico = value;
                OnPropertyChanged(nameof(swLottoAutomatico)); }

        }

        private bool? swstampaetichettearticolo;
        public bool? swStampaEtichetteArticolo
        {
            get { return swstampaetichettearticolo; }
            set { swstampaetichettearticolo = value;
                OnPropertyChanged(nameof(swStampaEtichetteArticolo)); }

        }

        private bool? swbarcodecaricolotti;
        public bool? swBarcodeCaricoLotti
        {
            get { return swbarcodecaricolotti; }
            set { swbarcodecaricolotti = value;
                OnPropertyChanged(nameof(swBarcodeCaricoLotti)); }

        }

        /// <summary>
        /// Four-character string. TipologiaAddebitoRid below has the same limit, and neither gets a
        /// default.
        /// </summary>
        private string schemarid;
        [LunghezzaMax(4)]
        public string SchemaRid
        {
            get { return schemarid; }
            set { schemarid = value;
                OnPropertyChanged(nameof(SchemaRid)); }

        }

        private string tipologiaaddebitorid;
        [LunghezzaMax(4)]
        public string TipologiaAddebitoRid
        {
            get { return tipologiaaddebitorid; }
            set { tipologiaaddebitorid = value;
                OnPropertyChanged(nameof(TipologiaAddebitoRid)); }

        }

        /// <summary>
        /// Unlike the other flags, this name puts the sw marker in the middle. The notification
        /// uses the name exactly as declared.
        /// </summary>
        private bool? appaziendaswddt;
        public bool? AppAziendaswDDT
        {
            get { return appaziendaswddt; }
            set { appaziendaswddt = value;
                OnPropertyChanged(nameof(AppAziendaswDDT)); }

        }

        private bool? swautomatismobollo;
        public bool? swAutomatismoBollo
        {
            get { return swautomatismobollo; }
            set { swautomatismobollo = value;
                OnPropertyChanged(nameof(swAutomatismoBollo)); }

        }

        private string codiceivabollo;
        [LunghezzaMax(10)]
        public string CodiceIvaBollo
        {
            get { return codiceivabollo; }
            set { codiceivabollo = value;
                OnPropertyChanged(nameof(CodiceIvaBollo)); }

        }

        private bool? swricercaavanzataarticoli;
        public bool? swRicercaAvanzataArticoli
        {
            get { return swricercaavanzataarticoli; }
            set { swricercaavanzataarticoli = value;
                OnPropertyChanged(nameof(swRicercaAvanzataArticoli)); }

        }

        private bool? swvisualizzazionemovimentodaoggi;
        public bool? swVisualizzazioneMovimentoDaOggi
        {
            get { return swvisualizzazionemovimentodaoggi; }
            set { swvisualizzazionemovimentodaoggi = value;
                OnPropertyChanged(nameof(swVisualizzazioneMovimentoDaOggi)); }

        }

        private bool? swdestinazionife;
        public bool? swDestinazioniFE
        {
            get { return swdestinazionife; }
            set { swdestinazionife = value;
                OnPropertyChanged(nameof(swDestinazioniFE)); }

        }

        /// <summary>
        /// Two-digit int, so values of the stated shape run from 0 to 99.
        /// </summary>
        private int? nrgiorniavvisoscadenze;
        [CifreIntere(2)]
        public int? NrGiorniAvvisoScadenze
        {
            get { return nrgiorniavvisoscadenze; }
            set { nrgiorniavvisoscadenze = value;
                OnPropertyChanged(nameof(NrGiorniAvvisoScadenze)); }

        }

        /// <summary>
        /// The Bilancia settings pair positions and lengths as two-digit ints. For example, a
        /// position of 3 and a length of 12 both fit. No code here checks that one value fits
        /// within the other.
        /// </summary>
        private int? bilanciaposizionebarcode;
        [CifreIntere(2)]
        public int? BilanciaPosizioneBarcode
        {
            get { return bilanciaposizionebarcode; }
            set { bilanciaposizionebarcode = value;
                OnPropertyChanged(nameof(BilanciaPosizioneBarcode)); }

        }

        private int? bilancialunghezzabarcode;
        [CifreIntere(2)]
        public int? BilanciaLunghezzaBarcode
        {
            get { return bilancialunghezzabarcode; }
            set { bilancialunghezzabarcode = value;
                OnPropertyChanged(nameof(BilanciaLunghezzaBarcode)); }

        }

        /// <summary>
        /// One-character string with no default.
        /// </summary>
        private string bilanciasuffissobarcode;
        [LunghezzaMax(1)]
        public string BilanciaSuffissoBarcode
        {
            get { return bilanciasuffissobarcode; }
            set { bilanciasuffissobarcode = value;
                OnPropertyChanged(nameof(BilanciaSuffissoBarcode)); }

        }

        /// <summary>
        /// Two-digit int. Like the barcode position and length pair, it is not checked against the
        /// other values.
        /// </summary>
        private int? bilanciaposizioneprezzo;
        [CifreIntere(2)]
        public int? BilanciaPosizionePrezzo
        {
            get { return bilanciaposizioneprezzo; }
            set { bilanciaposizioneprezzo = value;
                OnPropertyChanged(nameof(BilanciaPosizionePrezzo)); }

        }

        private int? bilancialunghezzaprezzo;
        [CifreIntere(2)]
        public int? BilanciaLunghezzaPrezzo
        {
            get { return bilancialunghezzaprezzo; }
            set { bilancialunghezzaprezzo = value;
                OnPropertyChanged(nameof(BilanciaLunghezzaPrezzo)); }

        }

        /// <summary>
        /// Nullable flag with no default, so it starts null like the other flags declared after the
        /// constructor.
        /// </summary>
        private bool? swvbritornodocumento;
        public bool? swVBRitornoDocumento
        {
            get { return swvbritornodocumento; }
            set { swvbritornodocumento = value;
                OnPropertyChanged(nameof(swVBRitornoDocumento)); }

        }

        private bool? swarrotondamentoprezzoivato;
        public bool? swArrotondamentoPrezzoIvato
        {
            get { return swarrotondamentoprezzoivato; }
            set { swarrotondamentoprezzoivato = value;
                OnPropertyChanged(nameof(swArrotondamentoPrezzoIvato)); }

        }

        /// <summary>
        /// Object-level error text for IDataErrorInfo. It is null on every call, so all reported
        /// errors come from the per-column indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// Whatever column is asked for, the result depends only on whether Id is 0. For example,
        /// asking about "SpeseTR" with Id 0 returns null but sets IsValid to false. Asking about
        /// "Id" with Id 0 returns the message. With Id 7, every column returns null and IsValid
        /// ends true.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset to true at the start of every call, so its value reflects only
                // the most recent lookup.
                IsValid = true;

                string msg = "Campo obbligatorio";

                string result = null;

                if (Id == 0)
                {
                    IsValid = false;

                    // The message goes only to the Id column, so a bound view marks only that
                    // field. Every other column still gets null even though the record is invalid.
                    if (columnName == nameof(Id)) result = msg;
                }

                // Returns null when there is no error for the requested column, which
                // IDataErrorInfo reads as valid.
                return result;
            }
        }

    }
}
