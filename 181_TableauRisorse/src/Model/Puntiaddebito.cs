/*
 * Holds one charge point of a resource's board: its identity and code, its type both as a key and
 * as a Tipipuntiaddebito object, its price, state and card flags, and the text style used to draw
 * it. Most properties store into a private field and then call OnPropertyChanged with their own
 * name. There is no equality check, so every assignment makes that call. Six auto-properties near
 * the end skip the call. The class has no validation indexer, and its setters store values as
 * given without applying the LunghezzaMax or CifreIntere attributes themselves.
 */
using Libreria;
using System;

namespace TableauRisorse.Model
{
    /// <summary>
    /// Charge point placed on a resource's board. Bridator position, font and rotation drive how it is
    /// drawn.
    /// </summary>
    public class Puntiaddebito : ZENRELORModel
    {
        private int id;
        private int idrisorse;
        private string? codice;
        private string? descrizione;
        private int? numeroposti;
        private string? percorsoicona;
        private string? tipo;
        private int? prezzovendita;
        private short? posizioneorizzontale;
        private short? posizioneverticale;
        private string? orientamento;
        private int? idtipipuntiaddebito;
        private DateTime? datafineutilizzo;
        private Model.Tipipuntiaddebito? tipipuntiaddebiti;
        /// <summary>
        /// A new point starts as StatoOggetto.Libero. The Stato setter later accepts any value,
        /// with no rule on which state may follow which.
        /// </summary>
        private StatoOggetto stato = StatoOggetto.Libero;
        private string? font;
        private int dimensionefont;
        private bool swgrassetto;
        private bool swsottolineato;
        private bool swcorsivo;
        private int rotazione;
        private string? colore;
        private string? testotooltip;
        private bool? swcartaaddebito;
        private short? riferimentoprezzo;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdRisorse
        {
            get => idrisorse;
            set
            {
                idrisorse = value;
                OnPropertyChanged("IdRisorse");
            }
        }

        [LunghezzaMax(20)]
        public string? Codice
        {
            get => codice;
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        [LunghezzaMax(50)]
        public string? Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        [CifreIntere(2)]
        public int? NumeroPosti
        {
            get => numeroposti;
            set
            {
                numeroposti = value;
                OnPropertyChanged("NumeroPosti");
            }
        }

        [LunghezzaMax(255)]
        public string? PercorsoIcona
        {
            get => percorsoicona;
            set
            {
                percorsoicona = value;
                OnPropertyChanged("PercorsoIcona");
            }
        }

        [LunghezzaMax(1)]
        public string? Tipo
        {
            get => tipo;
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        /// <summary>
        /// PrezzoVendita is a nullable int, not a decimal, so it holds whole units only, and null
        /// means no price is set.
        /// </summary>
        public int? PrezzoVendita
        {
            get => prezzovendita;
            set
            {
                prezzovendita = value;
                OnPropertyChanged("PrezzoVendita");
            }
        }

        
        public short? PosizioneOrizzontale
        {
            get => posizioneorizzontale;
            set
            {
                posizioneorizzontale = value;
                OnPropertyChanged("PosizioneOrizzontale");
            }
        }

        public short? PosizioneVerticale
        {
            get => posizioneverticale;
            set
            {
                posizioneverticale = value;
                OnPropertyChanged("PosizioneVerticale");
            }
        }

        [LunghezzaMax(1)]
        public string? Orientamento
        {
            get => orientamento;
            set
            {
                orientamento = value;
                OnPropertyChanged("Orientamento");
            }
        }

        /// <summary>
        /// This key and TipiPuntiAddebiti live in separate fields, and setting one leaves the other
        /// unchanged. Code that changes the type must set both to keep them in agreement.
        /// </summary>
        public int? IdTipiPuntiAddebito
        {
            get => idtipipuntiaddebito;
            set
            {
                idtipipuntiaddebito = value;
                OnPropertyChanged("IdTipiPuntiAddebito");
            }
        }

        /// <summary>
        /// DataFineUtilizzo is nullable, and null leaves the point without an end-of-use date. No
        /// check ties it to Stato.
        /// </summary>
        public DateTime? DataFineUtilizzo
        {
            get => datafineutilizzo;
            set
            {
                datafineutilizzo = value;
                OnPropertyChanged("DataFineUtilizzo");
            }
        }

        public Model.Tipipuntiaddebito? TipiPuntiAddebiti
        {
            get => tipipuntiaddebiti;
            set
            {
                tipipuntiaddebiti = value;
                OnPropertyChanged("TipiPuntiAddebiti");
            }
        }

        public StatoOggetto Stato
        {
            get => stato;
            set
            {
                stato = value;
                OnPropertyChanged("Stato");
            }
        }

        /// <summary>
        /// The style properties from Font to Colore match those of OggettiTableau in name and type.
        /// Unlike those, they carry no OrdineClasse attributes, and rotazione relies on the int
        /// default of 0.
        /// </summary>
        public string? Font
        {
            get => font;
            set
            {
                font = value;
                OnPropertyChanged("Font");
            }
        }

        public int DimensioneFont
        {
            get => dimensionefont;
            set
            {
                dimensionefont = value;
                OnPropertyChanged("DimensioneFont");
            }
        }

        public bool swGrassetto
        {
            get => swgrassetto;
            set
            {
                swgrassetto = value;
                OnPropertyChanged("swGrassetto");
            }
        }

        public bool swSottolineato
        {
            get => swsottolineato;
            set
            {
                swsottolineato = value;
                OnPropertyChanged("swSottolineato");
            }
        }

        public bool swCorsivo
        {
            get => swcorsivo;
            set
            {
                swcorsivo = value;
                OnPropertyChanged("swCorsivo");
            }
        }

        public int Rotazione
        {
            get => rotazione;
            set
            {
                rotazione = value;
                OnPropertyChanged("Rotazione");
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

        /// <summary>
        /// TestoTooltip is free text with no length attribute, unlike Codice and Descrizione.
        /// </summary>
        public string? TestoTooltip
        {
            get => testotooltip;
            set
            {
                testotooltip = value;
                OnPropertyChanged("TestoTooltip");
            }
        }

        /// <summary>
        /// swCartaAddebito is a nullable bool, so it has three states: null, true and false.
        /// Risorse carries a flag with the same name and type, and nothing here links the two.
        /// </summary>
        public bool? swCartaAddebito
        {
            get => swcartaaddebito;
            set
            {
                swcartaaddebito = value;
                OnPropertyChanged("swCartaAddebito");
            }
        }

        /// <summary>
        /// NumeroCarte and the five auto-properties after it make no OnPropertyChanged call, so
        /// changing them after the object is shown produces no change notification from this class.
        /// </summary>
        public int NumeroCarte { get; set; }

        /// <summary>
        /// Nothing keeps NumeroCarteAttive at or below NumeroCarte; the two are plain ints, each
        /// set on its own.
        /// </summary>
        public int NumeroCarteAttive { get; set; }

        /// <summary>
        /// swArrivo, swPartenza, swPartito and swCheckIn are separate bools with no rule between
        /// them, so more than one can be true at once.
        /// </summary>
        public bool swArrivo { get; set; }

        public bool swPartenza { get; set; }

        public bool swPartito { get; set; }

        public bool swCheckIn { get; set; }

        /// <summary>
        /// RiferimentoPrezzo is a nullable short stored apart from PrezzoVendita, and neither
        /// setter reads the other.
        /// </summary>
        public short? RiferimentoPrezzo
        {
            get => riferimentoprezzo;
            set
            {
                riferimentoprezzo = value;
                OnPropertyChanged("RiferimentoPrezzo");
            }
        }
    }
}
