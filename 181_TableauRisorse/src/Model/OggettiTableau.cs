/*
 * Stores one text item of a board as ten styled and positioned values, plus its key, table type
 * and text. Every property follows the same pattern: the getter returns the private field, and the
 * setter writes it and then calls the inherited OnPropertyChanged with the property's own name. No
 * setter compares the old value with the new one, so assigning the same value still calls
 * OnPropertyChanged. Nothing ties the values together, so callers may set them in any order.
 */
namespace TableauRisorse.Model
{
    /// <summary>
    /// Free text item drawn on a resource's board, with bridator font, style, colour, rotation and
    /// position. It has no validation.
    /// </summary>
    public class OggettiTableau : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Each backing field is written only by its property's setter, and that setter is where
        /// OnPropertyChanged is called.
        /// </summary>
        private int id;
        private string? tipotabella;
        private string? descrizione;
        private int idrisorse;
        private string? font;
        private int dimensionefont;
        private bool swgrassetto;
        private bool swsottolineato;
        private bool swcorsivo;
        /// <summary>
        /// The explicit 0 equals the int default. Rotazione has no range check, so any int,
        /// negative ones included, is stored as given.
        /// </summary>
        private int rotazione = 0;
        private string? colore;
        /// <summary>
        /// Nullable shorts let a position be unset (null), which is distinct from 0. A value that
        /// is set must fit the short range of -32768 to 32767.
        /// </summary>
        private short? posizioneorizzontale;
        private short? posizioneverticale;



        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public string? TipoTabella
        {
            get => tipotabella;
            set
            {
                tipotabella = value;
                OnPropertyChanged("TipoTabella");
            }
        }

        public string? Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// The ten properties from IdRisorse to PosizioneVerticale carry OrdineClasse values 0 to 9
        /// in the order they are declared. Id, TipoTabella and Descrizione carry none.
        /// </summary>
        [Libreria.OrdineClasse(Valore = 0)]
        public int IdRisorse
        {
            get => idrisorse;
            set
            {
                idrisorse = value;
                OnPropertyChanged("IdRisorse");
            }
        }

        [Libreria.OrdineClasse(Valore = 1)]
        public string? Font
        {
            get => font;
            set
            {
                font = value;
                OnPropertyChanged("Font");
            }
        }

        [Libreria.OrdineClasse(Valore = 2)]
        public int DimensioneFont
        {
            get => dimensionefont;
            set
            {
                dimensionefont = value;
                OnPropertyChanged("DimensioneFont");
            }
        }

        /// <summary>
        /// swGrassetto, swSottolineato and swCorsivo are independent flags, so any mix of the three
        /// can be true at once.
        /// </summary>
        [Libreria.OrdineClasse(Valore = 3)]
        public bool swGrassetto
        {
            get => swgrassetto;
            set
            {
                swgrassetto = value;
                OnPropertyChanged("swGrassetto");
            }
        }

        [Libreria.OrdineClasse(Valore = 4)]
        public bool swSottolineato
        {
            get => swsottolineato;
            set
            {
                swsottolineato = value;
                OnPropertyChanged("swSottolineato");
            }
        }

        [Libreria.OrdineClasse(Valore = 5)]
        public bool swCorsivo
        {
            get => swcorsivo;
            set
            {
                swcorsivo = value;
                OnPropertyChanged("swCorsivo");
            }
        }

        [Libreria.OrdineClasse(Valore = 6)]
        public int Rotazione
        {
            get => rotazione;
            set
            {
                rotazione = value;
                OnPropertyChanged("Rotazione");
            }
        }


        [Libreria.OrdineClasse(Valore = 7)]
        public string? Colore
        {
            get => colore;
            set
            {
                colore = value;
                OnPropertyChanged("Colore");
            }
        }

        [Libreria.OrdineClasse(Valore = 8)]
        public short? PosizioneOrizzontale
        {
            get => posizioneorizzontale;
            set
            {
                posizioneorizzontale = value;
                OnPropertyChanged("PosizioneOrizzontale");
            }
        }

        [Libreria.OrdineClasse(Valore = 9)]
        public short? PosizioneVerticale
        {
            get => posizioneverticale;
            set
            {
                posizioneverticale = value;
                OnPropertyChanged("PosizioneVerticale");
            }
        }

    }
}
