/*
 * Holds one Risorse record that belongs to a StrutturaRicettiva by id. It carries its codes and
 * description, a Tipologierisorse object, many optional flags and numeric settings, DataInizio and
 * DataFine, board grid sizes and the list of Puntiaddebito drawn on it. Each property stores into
 * its private field and calls OnPropertyChanged with its own name on every assignment, with no
 * equality check. The IDataErrorInfo indexer checks IdStrutturaRicettiva and Codice on every call
 * and sets IsValid for the whole object. Each Puntiaddebito in the list has its own IdRisorse int,
 * and nothing here keeps that equal to Id.
 */
using System;
using System.ComponentModel;

namespace TableauRisorse.Model
{
    public class Risorse : Libreria.ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Id is a plain int, so a new instance reads 0 until it is set, and the indexer does not
        /// check it.
        /// </summary>
        private int id;
        /// <summary>
        /// IdStrutturaRicettiva is a non-nullable int, so 0 is its unset value, and the indexer
        /// reports 0 as missing.
        /// </summary>
        private int idstrutturaricettiva;
        /// <summary>
        /// The type is held as an object with no separate id field here, and the indexer does not
        /// require it.
        /// </summary>
        private Model.Tipologierisorse? tipologierisorse;
        private string? codice;
        private string? descrizione;
        private byte? raggruppamento;
        private short? ordine;
        private short? quantitamassima;
        /// <summary>
        /// The sw fields are nullable bools, so each can be null as well as true or false. Code
        /// that reads them must choose how to treat null, for example with GetValueOrDefault().
        /// </summary>
        private bool? swesterna;
        private byte? giornifornitura;
        private bool? swobsoleto;
        /// <summary>
        /// ImportoCoperto and PercentualeServizio are nullable decimals. Their setters do not apply
        /// the CifreIntere and CifreDecimali attributes, so any decimal is stored as given.
        /// </summary>
        private decimal? importocoperto;
        private decimal? percentualeservizio;
        /// <summary>
        /// IdReparto is nullable, so a resource may have none, and nothing here checks that it
        /// matches an existing Reparti.Id.
        /// </summary>
        private int? idreparto;
        /// <summary>
        /// Sezionale is an int? here, while Reparti.Sezionale is a byte?. Copying from a Reparti
        /// widens without loss, but copying back needs a range check to 0..255.
        /// </summary>
        private int? sezionale;
        private int? cassa;
        /// <summary>
        /// DataInizio and DataFine are independent nullable dates, and no check requires DataInizio
        /// to come before DataFine.
        /// </summary>
        private DateTime? datainizio;
        private DateTime? datafine;
        private string? colore;
        private bool? swfiscalizzazioneaddebiti;
        private bool? swincassodiretto;
        private byte? numerocopiebuono;
        private bool? swcameremultiple;
        private bool? swserviziobuono;
        private bool? swescludihotel;
        private bool? swcomandachiudi;
        private int? piano;
        private int? idannotazioni;
        private bool? swscontrinofiscale;
        private short? ordineplanning;
        /// <summary>
        /// The two grid sizes are nullable shorts with no lower bound, so 0 or negative values are
        /// stored as given.
        /// </summary>
        private short? dimensioneorizzontalegriglia;
        private short? dimensioneverticalegriglia;
        private bool? swpostodinner;
        private bool? swordinecliente;
        private bool? swcartaaddebito;
        private bool? swnucleofamiliare;
        private int? idctrhotel;
        /// <summary>
        /// This field starts null, so code must assign a collection before adding charge points to
        /// it.
        /// </summary>
        private System.Collections.ObjectModel.ObservableCollection<Model.Puntiaddebito>? listapuntiaddebito;


        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdStrutturaRicettiva
        {
            get => idstrutturaricettiva;
            set
            {
                idstrutturaricettiva = value;
                OnPropertyChanged("IdStrutturaRicettiva");
            }
        }

        public Model.Tipologierisorse? TipologieRisorse
        {
            get => tipologierisorse;
            set
            {
                tipologierisorse = value;
                OnPropertyChanged("TipologieRisorse");
            }
        }

        /// <summary>
        /// The setter does not apply the ToUpper and LunghezzaMax attributes; it stores the text as
        /// given. The indexer checks only that Codice is not null or empty.
        /// </summary>
        [Libreria.LunghezzaMax(20)]
        [Libreria.ToUpper(true)]
        public string? Codice
        {
            get => codice;
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        [Libreria.LunghezzaMax(50)]
        public string? Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public byte? Raggruppamento
        {
            get => raggruppamento;
            set
            {
                raggruppamento = value;
                OnPropertyChanged("Raggruppamento");
            }
        }

        /// <summary>
        /// Ordine, QuantitaMassima and OrdinePlanning are short? values whose setters do not apply
        /// CifreIntere(4), so any short from -32768 to 32767 is stored.
        /// </summary>
        [Libreria.CifreIntere(4)]
        public short? Ordine
        {
            get => ordine;
            set
            {
                ordine = value;
                OnPropertyChanged("Ordine");
            }
        }

        [Libreria.CifreIntere(4)]
        public short? QuantitaMassima
        {
            get => quantitamassima;
            set
            {
                quantitamassima = value;
                OnPropertyChanged("QuantitaMassima");
            }
        }

        public bool? swEsterna
        {
            get => swesterna;
            set
            {
                swesterna = value;
                OnPropertyChanged("swEsterna");
            }
        }

        [Libreria.CifreIntere(3)]
        public byte? GiorniFornitura
        {
            get => giornifornitura;
            set
            {
                giornifornitura = value;
                OnPropertyChanged("GiorniFornitura");
            }
        }

        public bool? swObsoleto
        {
            get => swobsoleto;
            set
            {
                swobsoleto = value;
                OnPropertyChanged("swObsoleto");
            }
        }

        [Libreria.CifreIntere(1)]
        [Libreria.CifreDecimali(2)]
        public decimal? ImportoCoperto
        {
            get => importocoperto;
            set
            {
                importocoperto = value;
                OnPropertyChanged("ImportoCoperto");
            }
        }

        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal? PercentualeServizio
        {
            get => percentualeservizio;
            set
            {
                percentualeservizio = value;
                OnPropertyChanged("PercentualeServizio");
            }
        }

        public int? IdReparto
        {
            get => idreparto;
            set
            {
                idreparto = value;
                OnPropertyChanged("IdReparto");
            }
        }

        public int? Sezionale
        {
            get => sezionale;
            set
            {
                sezionale = value;
                OnPropertyChanged("Sezionale");
            }
        }

        public int? Cassa
        {
            get => cassa;
            set
            {
                cassa = value;
                OnPropertyChanged("Cassa");
            }
        }

        public DateTime? DataInizio
        {
            get => datainizio;
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }

        public DateTime? DataFine
        {
            get => datafine;
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }

        public string? Colore
        {
            get => colore;
            set
            {
                colore = value;
                OnPropertyChanged("Colore");
            }
        }

        public bool? swFiscalizzazioneAddebiti
        {
            get => swfiscalizzazioneaddebiti;
            set
            {
                swfiscalizzazioneaddebiti = value;
                OnPropertyChanged("swFiscalizzazioneAddebiti");
            }
        }

        public bool? swIncassoDiretto
        {
            get => swincassodiretto;
            set
            {
                swincassodiretto = value;
                OnPropertyChanged("swIncassoDiretto");
            }
        }

        public byte? NumeroCopieBuono
        {
            get => numerocopiebuono;
            set
            {
                numerocopiebuono = value;
                OnPropertyChanged("NumeroCopieBuono");
            }
        }

        public bool? swCamereMultiple
        {
            get => swcameremultiple;
            set
            {
                swcameremultiple = value;
                OnPropertyChanged("swCamereMultiple");
            }
        }

        public bool? swServizioBuono
        {
            get => swserviziobuono;
            set
            {
                swserviziobuono = value;
                OnPropertyChanged("swServizioBuono");
            }
        }

        public bool? swEscludiHotel
        {
            get => swescludihotel;
            set
            {
                swescludihotel = value;
                OnPropertyChanged("swEscludiHotel");
            }
        }

        public bool? swComandaChiudi
        {
            get => swcomandachiudi;
            set
            {
                swcomandachiudi = value;
                OnPropertyChanged("swComandaChiudi");
            }
        }

        public int? Piano
        {
            get => piano;
            set
            {
                piano = value;
                OnPropertyChanged("Piano");
            }
        }

        public int? IdAnnotazioni
        {
            get => idannotazioni;
            set
            {
                idannotazioni = value;
                OnPropertyChanged("IdAnnotazioni");
            }
        }

        public bool? swScontrinoFiscale
        {
            get => swscontrinofiscale;
            set
            {
                swscontrinofiscale = value;
                OnPropertyChanged("swScontrinoFiscale");
            }
        }

        [Libreria.CifreIntere(4)]
        public short? OrdinePlanning
        {
            get => ordineplanning;
            set
            {
                ordineplanning = value;
                OnPropertyChanged("OrdinePlanning");
            }
        }

        public short? DimensioneOrizzontaleGriglia
        {
            get => dimensioneorizzontalegriglia;
            set
            {
                dimensioneorizzontalegriglia = value;
                OnPropertyChanged("DimensioneOrizzontaleGriglia");
            }
        }

        public short? DimensioneVerticaleGriglia
        {
            get => dimensioneverticalegriglia;
            set
            {
                dimensioneverticalegriglia = value;
                OnPropertyChanged("DimensioneVerticaleGriglia");
            }
        }

        public bool? swPostoDinner
        {
            get => swpostodinner;
            set
            {
                swpostodinner = value;
                OnPropertyChanged("swPostoDinner");
            }
        }

        public bool? swOrdineCliente
        {
            get => swordinecliente;
            set
            {
                swordinecliente = value;
                OnPropertyChanged("swOrdineCliente");
            }
        }

        public bool? swCartaAddebito
        {
            get => swcartaaddebito;
            set
            {
                swcartaaddebito = value;
                OnPropertyChanged("swCartaAddebito");
            }
        }

        public bool? swNucleoFamiliare
        {
            get => swnucleofamiliare;
            set
            {
                swnucleofamiliare = value;
                OnPropertyChanged("swNucleoFamiliare");
            }
        }

        public int? IdCtrhotel
        {
            get => idctrhotel;
            set
            {
                idctrhotel = value;
                OnPropertyChanged("IdCtrhotel");
            }
        }

        /// <summary>
        /// Error is always null, so no object-level message is ever reported, only per-column ones.
        /// </summary>
        public string? Error => null;

        public string? this[string columnName]
        {
            get
            {
                // IsValid is reset to true on each call, so it describes only the checks run by
                // the latest call.
                IsValid = true;
                string errore = "Campo obbligatorio";
                string? risultato = null;
                // For example, with IdStrutturaRicettiva 5 and Codice empty, asking for
                // IdStrutturaRicettiva returns null. IsValid still ends false, because the Codice
                // check runs anyway.
                if (IdStrutturaRicettiva == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdStrutturaRicettiva)) risultato = errore;
                }
                // IsNullOrEmpty lets a Codice made only of spaces pass as present.
                if (String.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == nameof(Codice)) risultato = errore;
                }
                return risultato;
            }
        }

        /// <summary>
        /// Replacing the whole collection calls OnPropertyChanged for ListaPuntiAddebito. Adding or
        /// removing items raises only the ObservableCollection's own CollectionChanged, not this
        /// call.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Model.Puntiaddebito>? ListaPuntiAddebito
        {
            get => listapuntiaddebito;
            set
            {
                listapuntiaddebito = value;
                OnPropertyChanged("ListaPuntiAddebito");
            }
        }
    }
}
