/*
 * Defines the resource record and, after it, a small Strutturericettive record. Risorse keeps many
 * optional settings, a Tipologierisorse object and a collection of Caratteristicherisorse, each
 * setter calling OnPropertyChanged with its property name. Through IDataErrorInfo its indexer
 * re-checks IdStrutturaRicettiva and Codice on every call, setting IsValid for the whole object
 * and returning a message only for the column asked about. Tipologia reads through
 * TipologieRisorse to expose its Codice. The class shares its name with the root namespace
 * Risorse, so code outside Risorse.Model may need to write Risorse.Model.Risorse.
 */
using Libreria;
using System;
using System.ComponentModel;
using System.Collections.ObjectModel;

namespace Risorse.Model
{
    public class Risorse : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        /// <summary>
        /// Zero is treated as unset: the indexer marks IdStrutturaRicettiva as required while it is
        /// 0, so a freshly created instance starts invalid.
        /// </summary>
        private int idstrutturaricettiva;
        /// <summary>
        /// Held as a whole object rather than an id; Tipologia returns null while it is null.
        /// </summary>
        private Tipologierisorse tipologierisorse;
        private string codice;
        private string descrizione;
        private Nullable<Byte> raggruppamento;
        private Nullable<Int16> ordine;
        private Nullable<Int16> quantitamassima;
        /// <summary>
        /// The sw-prefixed flags are Nullable&lt;bool&gt;, so each has three states, true, false
        /// and null, and null is the starting value; code reading them must decide how null counts.
        /// </summary>
        private Nullable<bool> swesterna;
        /// <summary>
        /// A nullable Byte marked CifreIntere(3), so its type alone allows 0 to 255 or null.
        /// </summary>
        private Nullable<Byte> giornifornitura;
        private Nullable<bool> swobsoleto;
        /// <summary>
        /// ImportoCoperto and PercentualeServizio are nullable Decimals; their CifreIntere and
        /// CifreDecimali attributes are not enforced by the setters, which store any value.
        /// </summary>
        private Nullable<Decimal> importocoperto;
        private Nullable<Decimal> percentualeservizio;
        private Nullable<Int32> idreparto;
        private Nullable<Int32> sezionale;
        private Nullable<Int32> cassa;
        /// <summary>
        /// DataInizio and DataFine are set independently; nothing here checks that the start
        /// precedes the end.
        /// </summary>
        private Nullable<DateTime> datainizio;
        private Nullable<DateTime> datafine;
        private string colore;
        private Nullable<bool> swfiscalizzazioneaddebiti;
        private Nullable<bool> swincassodiretto;
        private Nullable<Byte> numerocopiebuono;
        private Nullable<bool> swcameremultiple;
        private Nullable<bool> swserviziobuono;
        private Nullable<bool> swescludihotel;
        private Nullable<bool> swcomandachiudi;
        private Nullable<Int32> piano;
        private Nullable<Int32> idannotazioni;
        private Nullable<bool> swscontrinofiscale;
        private Nullable<Int16> ordineplanning;
        private Nullable<Int16> dimensioneorizzontalegriglia;
        private Nullable<Int16> dimensioneverticalegriglia;
        private Nullable<bool> swpostodinner;
        private Nullable<bool> swordinecliente;
        private Nullable<bool> swcartaaddebito;
        private Nullable<bool> swnucleofamiliare;
        private Nullable<int> idctrhotel;
        private Nullable<int> idapp;
        private string covermanagerapikey;
        private Nullable<bool> swkingsize;
        private string nomestampantesegue;
        private Nullable<int> idappartamentops;
        /// <summary>
        /// No initializer or constructor creates this collection, so DettaglioCaratteristiche is
        /// null until a caller assigns one.
        /// </summary>
        private ObservableCollection<Caratteristicherisorse> dettagliocaratteristiche;




        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        public int IdStrutturaRicettiva
        {
            get { return idstrutturaricettiva; }
            set { idstrutturaricettiva = value; OnPropertyChanged("IdStrutturaRicettiva"); }
        }
        public Tipologierisorse TipologieRisorse
        {
            get { return tipologierisorse; }
            set { tipologierisorse = value; OnPropertyChanged("TipologieRisorse"); }
        }

        /// <summary>
        /// The setter neither uppercases nor truncates; the ToUpper and LunghezzaMax attributes are
        /// only metadata as far as this class goes, so a lower-case or longer code is stored as
        /// given.
        /// </summary>
        [ToUpper(true)]
        [LunghezzaMax(20)]
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        public Nullable<Byte> Raggruppamento
        {
            get { return raggruppamento; }
            set { raggruppamento = value; OnPropertyChanged("Raggruppamento"); }
        }

        /// <summary>
        /// Ordine and OrdinePlanning are separate Int16 values; setting one does not touch the
        /// other.
        /// </summary>
        [CifreIntere(4)]
        public Nullable<Int16> Ordine
        {
            get { return ordine; }
            set { ordine = value; OnPropertyChanged("Ordine"); }
        }

        [CifreIntere(4)]
        public Nullable<Int16> QuantitaMassima
        {
            get { return quantitamassima; }
            set { quantitamassima = value; OnPropertyChanged("QuantitaMassima"); }
        }
        /// <summary>
        /// The string passed to OnPropertyChanged matches the property name exactly, lower-case sw
        /// included; renaming the property without changing the string would make the notified name
        /// wrong.
        /// </summary>
        public Nullable<bool> swEsterna
        {
            get { return swesterna; }
            set { swesterna = value; OnPropertyChanged("swEsterna"); }
        }

        [CifreIntere(3)]
        public Nullable<Byte> GiorniFornitura
        {
            get { return giornifornitura; }
            set { giornifornitura = value; OnPropertyChanged("GiorniFornitura"); }
        }
        public Nullable<bool> swObsoleto
        {
            get { return swobsoleto; }
            set { swobsoleto = value; OnPropertyChanged("swObsoleto"); }
        }

        [CifreIntere(1), CifreDecimali(2)]
        public Nullable<Decimal> ImportoCoperto
        {
            get { return importocoperto; }
            set { importocoperto = value; OnPropertyChanged("ImportoCoperto"); }
        }

        [CifreIntere(2), CifreDecimali(2)]
        public Nullable<Decimal> PercentualeServizio
        {
            get { return percentualeservizio; }
            set { percentualeservizio = value; OnPropertyChanged("PercentualeServizio"); }
        }
        public Nullable<Int32> IdReparto
        {
            get { return idreparto; }
            set { idreparto = value; OnPropertyChanged("IdReparto"); }
        }
        /// <summary>
        /// Sezionale is a nullable Int32 here but a nullable Byte in Reparti; moving a value from
        /// here to there needs an explicit conversion, and values above 255 do not fit.
        /// </summary>
        public Nullable<Int32> Sezionale
        {
            get { return sezionale; }
            set { sezionale = value; OnPropertyChanged("Sezionale"); }
        }
        public Nullable<Int32> Cassa
        {
            get { return cassa; }
            set { cassa = value; OnPropertyChanged("Cassa"); }
        }
        public Nullable<DateTime> DataInizio
        {
            get { return datainizio; }
            set { datainizio = value; OnPropertyChanged("DataInizio"); }
        }
        public Nullable<DateTime> DataFine
        {
            get { return datafine; }
            set { datafine = value; OnPropertyChanged("DataFine"); }
        }
        /// <summary>
        /// Colore is a free string with no length attribute; its format is not checked.
        /// </summary>
        public string Colore
        {
            get { return colore; }
            set { colore = value; OnPropertyChanged("Colore"); }
        }
        public Nullable<bool> swFiscalizzazioneAddebiti
        {
            get { return swfiscalizzazioneaddebiti; }
            set { swfiscalizzazioneaddebiti = value; OnPropertyChanged("swFiscalizzazioneAddebiti"); }
        }
        public Nullable<bool> swIncassoDiretto
        {
            get { return swincassodiretto; }
            set { swincassodiretto = value; OnPropertyChanged("swIncassoDiretto"); }
        }
        /// <summary>
        /// A nullable Byte holding 0 to 255 or null; unlike most numeric fields here it carries no
        /// CifreIntere attribute.
        /// </summary>
        public Nullable<Byte> NumeroCopieBuono
        {
            get { return numerocopiebuono; }
            set { numerocopiebuono = value; OnPropertyChanged("NumeroCopieBuono"); }
        }
        public Nullable<bool> swCamereMultiple
        {
            get { return swcameremultiple; }
            set { swcameremultiple = value; OnPropertyChanged("swCamereMultiple"); }
        }
        public Nullable<bool> swServizioBuono
        {
            get { return swserviziobuono; }
            set { swserviziobuono = value; OnPropertyChanged("swServizioBuono"); }
        }
        public Nullable<bool> swEscludiHotel
        {
            get { return swescludihotel; }
            set { swescludihotel = value; OnPropertyChanged("swEscludiHotel"); }
        }
        public Nullable<bool> swComandaChiudi
        {
            get { return swcomandachiudi; }
            set { swcomandachiudi = value; OnPropertyChanged("swComandaChiudi"); }
        }
        public Nullable<Int32> Piano
        {
            get { return piano; }
            set { piano = value; OnPropertyChanged("Piano"); }
        }
        public Nullable<Int32> IdAnnotazioni
        {
            get { return idannotazioni; }
            set { idannotazioni = value; OnPropertyChanged("IdAnnotazioni"); }
        }
        public Nullable<bool> swScontrinoFiscale
        {
            get { return swscontrinofiscale; }
            set { swscontrinofiscale = value; OnPropertyChanged("swScontrinoFiscale"); }
        }

        [CifreIntere(4)]
        public Nullable<Int16> OrdinePlanning
        {
            get { return ordineplanning; }
            set { ordineplanning = value; OnPropertyChanged("OrdinePlanning"); }
        }
        /// <summary>
        /// The two grid dimensions are independent nullable Int16 values with no attribute or range
        /// check.
        /// </summary>
        public Nullable<Int16> DimensioneOrizzontaleGriglia
        {
            get { return dimensioneorizzontalegriglia; }
            set { dimensioneorizzontalegriglia = value; OnPropertyChanged("DimensioneOrizzontaleGriglia"); }
        }
        public Nullable<Int16> DimensioneVerticaleGriglia
        {
            get { return dimensioneverticalegriglia; }
            set { dimensioneverticalegriglia = value; OnPropertyChanged("DimensioneVerticaleGriglia"); }
        }
        public Nullable<bool> swPostoDinner
        {
            get { return swpostodinner; }
            set { swpostodinner = value; OnPropertyChanged("swPostoDinner"); }
        }
        public Nullable<bool> swOrdineCliente
        {
            get { return swordinecliente; }
            set { swordinecliente = value; OnPropertyChanged("swOrdineCliente"); }
        }
        public Nullable<bool> swCartaAddebito
        {
            get { return swcartaaddebito; }
            set { swcartaaddebito = value; OnPropertyChanged("swCartaAddebito"); }
        }
        public Nullable<bool> swNucleoFamiliare
        {
            get { return swnucleofamiliare; }
            set { swnucleofamiliare = value; OnPropertyChanged("swNucleoFamiliare"); }
        }
        public Nullable<int> IdCtrhotel
        {
            get { return idctrhotel; }
            set { idctrhotel = value; OnPropertyChanged("IdCtrhotel"); }
        }
        public Nullable<int> IdApp
        {
            get { return idapp; }
            set { idapp = value; OnPropertyChanged("IdApp"); }
        }

        [LunghezzaMax(999)]
        public string CoverManagerAPIKEY
        {
            get { return covermanagerapikey; }
            set { covermanagerapikey = value; OnPropertyChanged("CoverManagerAPIKEY"); }
        }

        public Nullable<bool> swKingSize
        {
            get { return swkingsize; }
            set { swkingsize = value; OnPropertyChanged("swKingSize"); }
        }

        [LunghezzaMax(100)]
        public string NomeStampanteSegue
        {
            get { return nomestampantesegue; }
            set { nomestampantesegue = value; OnPropertyChanged("NomeStampanteSegue"); }
        }
        public Nullable<int> IdAppartamentoPS
        {
            get { return idappartamentops; }
            set { idappartamentops = value; OnPropertyChanged("IdAppartamentoPS"); }
        }







        /// <summary>
        /// Always null: the record reports no object-level error, only per-column messages from the
        /// indexer.
        /// </summary>
        public string Error { get { return null; } }

        /// <summary>
        /// Example: with IdStrutturaRicettiva 4 and Codice empty, asking for "IdStrutturaRicettiva"
        /// returns null, asking for "Codice" returns "Campo obbligatorio", and both calls leave
        /// IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset first and then cleared by any failing check, and both checks
                // run whatever column was requested, so after any call it reflects both rules for
                // the current values.
                IsValid = true;
                string helpok = "Campo obbligatorio";
                string result = null;
                if (IdStrutturaRicettiva == 0) { IsValid = false; if (columnName == "IdStrutturaRicettiva") result = helpok; }
                // string.IsNullOrEmpty treats null and "" alike, but a code made only of spaces
                // passes this check.
                if (string.IsNullOrEmpty(Codice)) { IsValid = false; if (columnName == "Codice") result = helpok; }
                return result;
            }
        }
        /// <summary>
        /// Read-only shortcut for binding; yields null when no type is attached instead of
        /// throwing. It raises no change notification of bridator own, so replacing TipologieRisorse
        /// does not refresh views bound to it.
        /// </summary>
        public string Tipologia
        {
            // Only the null check guards this read; a TipologieRisorse whose Codice is null also
            // yields null.
            get { if (TipologieRisorse == null) return null; else return TipologieRisorse.Codice;   }
        }
         /// <summary>
         /// Assigning a new collection notifies DettaglioCaratteristiche; adding or removing items
         /// raises only the collection's own CollectionChanged, not a change of this property.
         /// </summary>
         public ObservableCollection<Caratteristicherisorse> DettaglioCaratteristiche
        {
            get { return dettagliocaratteristiche; }
            set { dettagliocaratteristiche = value; OnPropertyChanged("DettaglioCaratteristiche"); }
        }

    }
    /// <summary>
    /// A separate record of id and description with no IDataErrorInfo checks; its Descrizione
    /// carries LunghezzaMax(50), which the setter does not enforce.
    /// </summary>
    public class Strutturericettive : ZENRELORModel
    {
        private int id;
        private string descrizione;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }


        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
    }
}
