/*
 * Describes one resource record as a set of observable properties. These cover integer keys that
 * link it to a structure, a type and an IdReparto, descriptive text, ordering and grouping values,
 * decimal amounts, Cassa and Sezionale numbers, and several yes/no options. Each public property
 * wraps a private field; its setter stores the value and then calls OnPropertyChanged from
 * ZENRELORModel with the property's name. Most optional values are Nullable, so an unset value can
 * stay null. Only the three integer keys and swSelezionato are value types that cannot hold null.
 * No setter validates, clamps or derives anything.
 */
using Libreria;
using System;
using System.Windows;

namespace GestionePuntiAddebito.Model
{
    /// <summary>
    /// Every setter raises its notification on each assignment, even when the new value equals the
    /// old one.
    /// </summary>
    public class Risorse : ZENRELORModel
    {
        /// <summary>
        /// Fields start at their type defaults: 0 for the int keys, null for the strings and for
        /// every Nullable field, and false for swselezionato.
        /// </summary>
        private int id;
        private int idstrutturaricettiva;
        private int idtipologierisorse;
        private string codice;
        private string descrizione;
        private Nullable<byte> raggruppamento;
        private Nullable<short> ordine;
        private Nullable<short> quantitamassima;
        private Nullable<bool> swesterna;
        private Nullable<byte> giornifornitura;
        private Nullable<bool> swobsoleto;
        private Nullable<decimal> importocoperto;
        private Nullable<decimal> percentualeservizio;
        private Nullable<int> idreparto;
        private Nullable<bool> swdarifare;
        private Nullable<int> cassa;
        private Nullable<int> sezionale;
        private Nullable<bool> swfiscalizzazioneaddebiti;
        private Nullable<bool> swincassodiretto;
        private Nullable<byte> numerocopiebuono;
        private Nullable<bool> swpredefinito;
        private Nullable<bool> swscontrinofiscale;
        private Nullable<bool> swcartaaddebito;
        private bool swselezionato;
        private string covermanagerapikey;


        /// <summary>
        /// SuppressMessage only silences analyzer rule IDE0037 for this member during code
        /// analysis. It has no effect at run time, and the same attribute repeats on each property
        /// below.
        /// </summary>
        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]
        public int Id
        {
            get
            {
                return this.id;
            }

            // Id is stored as given, and 0 is not rejected. An object whose Id was never assigned
            // therefore looks the same here as one explicitly set to 0.
            set
            {
                this.id = value;
                this.OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Holds only the integer key of a structure, not a Strutturericettive reference. No lookup
        /// or consistency check against Strutturericettive.Id happens here.
        /// </summary>
        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]

        public int IdStrutturaRicettiva
        {
            get
            {
                return this.idstrutturaricettiva;
            }

            set
            {
                this.idstrutturaricettiva = value;
                this.OnPropertyChanged("IdStrutturaRicettiva");
            }
        }


        /// <summary>
        /// Also a bare key, defaulting to 0, with no range check.
        /// </summary>
        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]

        public int IdTipologieRisorse
        {
            get
            {
                return this.idtipologierisorse;
            }

            set
            {
                this.idtipologierisorse = value;
                this.OnPropertyChanged("IdTipologieRisorse");
            }
        }

        /// <summary>
        /// Codice and Descrizione accept null or empty strings without complaint, so consumers that
        /// display or compare them must allow for both.
        /// </summary>
        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]

        public string Codice
        {
            get
            {
                return this.codice;
            }

            set
            {
                this.codice = value;
                this.OnPropertyChanged("Codice");
            }
        }

        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]

        public string Descrizione
        {
            get
            {
                return this.descrizione;
            }

            set
            {
                this.descrizione = value;
                this.OnPropertyChanged("Descrizione");
            }
        }


        /// <summary>
        /// Nullable&lt;byte&gt; holds null or a value from 0 to 255. Assigning a larger int needs
        /// an explicit cast: in an unchecked context, 300 wraps to 44, and in a checked context it
        /// throws OverflowException.
        /// </summary>
        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]

        public Nullable<byte> Raggruppamento
        {
            get
            {
                return this.raggruppamento;
            }

            set
            {
                this.raggruppamento = value;
                this.OnPropertyChanged("Raggruppamento");
            }
        }

        /// <summary>
        /// Ordine is a short, so it ranges from -32768 to 32767, or null.
        /// Comparer&lt;short?&gt;.Default places null before any number, which matters wherever
        /// lists are sorted by this value.
        /// </summary>
        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]

        public Nullable<short> Ordine
        {
            get
            {
                return this.ordine;
            }

            set
            {
                this.ordine = value;
                this.OnPropertyChanged("Ordine");
            }
        }

        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]

        public Nullable<short> QuantitaMassima
        {
            get
            {
                return this.quantitamassima;
            }

            set
            {
                this.quantitamassima = value;
                this.OnPropertyChanged("QuantitaMassima");
            }
        }

        /// <summary>
        /// The Nullable&lt;bool&gt; options have three states. A test such as swEsterna == true
        /// treats null as false, while swEsterna != false treats null as true, so the chosen test
        /// decides what an unset flag means.
        /// </summary>
        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]
        public Nullable<bool> swEsterna
        {
            get
            {
                return this.swesterna;
            }

            set
            {
                this.swesterna = value;
                this.OnPropertyChanged("swEsterna");
            }
        }

        /// <summary>
        /// CifreIntere(3) is read by nothing in this class. The setter stores any byte from 0 to
        /// 255, or null, without checking it against the attribute.
        /// </summary>
        [CifreIntere(3)]

        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]

        public Nullable<byte> GiorniFornitura
        {
            get
            {
                return this.giornifornitura;
            }

            set
            {
                this.giornifornitura = value;
                this.OnPropertyChanged("GiorniFornitura");
            }
        }


        /// <summary>
        /// Null here is neither true nor false, so code that filters entries by this flag has to
        /// decide how to treat null.
        /// </summary>
        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]
        public Nullable<bool> swObsoleto
        {
            get
            {
                return this.swobsoleto;
            }

            set
            {
                this.swobsoleto = value;
                this.OnPropertyChanged("swObsoleto");
            }
        }

        /// <summary>
        /// CifreIntere(1) and CifreDecimali(2) are not enforced by this setter. A decimal such as
        /// 12.345 is stored unchanged, with no rounding.
        /// </summary>
        [CifreIntere(1)]
        [CifreDecimali(2)]

        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]

        public Nullable<decimal> ImportoCoperto
        {
            get
            {
                return this.importocoperto;
            }

            set
            {
                this.importocoperto = value;
                this.OnPropertyChanged("ImportoCoperto");
            }
        }

        /// <summary>
        /// The same holds here: the attributes are not checked, and the setter keeps any decimal,
        /// including negative values.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]

        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]

        public Nullable<decimal> PercentualeServizio
        {
            get
            {
                return this.percentualeservizio;
            }

            set
            {
                this.percentualeservizio = value;
                this.OnPropertyChanged("PercentualeServizio");
            }
        }

        /// <summary>
        /// Unlike the other key properties, IdReparto is nullable, so a resource may have no
        /// IdReparto value at all.
        /// </summary>
        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]

        public Nullable<int> IdReparto
        {
            get
            {
                return this.idreparto;
            }

            set
            {
                this.idreparto = value;
                this.OnPropertyChanged("IdReparto");
            }
        }

        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]
        public Nullable<bool> swDaRifare
        {
            get
            {
                return this.swdarifare;
            }

            set
            {
                this.swdarifare = value;
                this.OnPropertyChanged("swDaRifare");
            }
        }

        /// <summary>
        /// This Cassa property is an int? and has no type relation to the Cassa class used by
        /// ParametriGestione.CassaCorrente. Sezionale is likewise a plain nullable number.
        /// </summary>
        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]

        public Nullable<int> Cassa
        {
            get
            {
                return this.cassa;
            }

            set
            {
                this.cassa = value;
                this.OnPropertyChanged("Cassa");
            }
        }

        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]

        public Nullable<int> Sezionale
        {
            get
            {
                return this.sezionale;
            }

            set
            {
                this.sezionale = value;
                this.OnPropertyChanged("Sezionale");
            }
        }

        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]

        public Nullable<bool> swFiscalizzazioneAddebiti
        {
            get
            {
                return this.swfiscalizzazioneaddebiti;
            }

            set
            {
                this.swfiscalizzazioneaddebiti = value;
                this.OnPropertyChanged("swFiscalizzazioneAddebiti");
            }
        }

        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]

        public Nullable<bool> swIncassoDiretto
        {
            get
            {
                return this.swincassodiretto;
            }

            set
            {
                this.swincassodiretto = value;
                this.OnPropertyChanged("swIncassoDiretto");
            }
        }

        /// <summary>
        /// A byte, so at most 255. Zero and null are both possible and are different states for any
        /// caller that reads the value.
        /// </summary>
        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]

        public Nullable<byte> NumeroCopieBuono
        {
            get
            {
                return this.numerocopiebuono;
            }

            set
            {
                this.numerocopiebuono = value;
                this.OnPropertyChanged("NumeroCopieBuono");
            }
        }


        /// <summary>
        /// Stored per object: setting it to true on one Risorse does not clear it on the others.
        /// Keeping a single default among several resources is up to the caller.
        /// </summary>
        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]
        public Nullable<bool> swPredefinito
        {
            get
            {
                return this.swpredefinito;
            }

            set
            {
                this.swpredefinito = value;
                this.OnPropertyChanged("swPredefinito");
            }
        }

        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]
        public Nullable<bool> swScontrinoFiscale
        {
            get
            {
                return this.swscontrinofiscale;
            }

            set
            {
                this.swscontrinofiscale = value;
                this.OnPropertyChanged("swScontrinoFiscale");
            }
        }

        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]
        public Nullable<bool> swCartaAddebito
        {
            get
            {
                return this.swcartaaddebito;
            }

            set
            {
                this.swcartaaddebito = value;
                this.OnPropertyChanged("swCartaAddebito");
            }
        }

        /// <summary>
        /// The only plain bool in the class; it defaults to false and never needs a null check.
        /// </summary>
        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]
        public bool swSelezionato
        {
            get
            {
                return this.swselezionato;
            }

            set
            {
                this.swselezionato = value;
                this.OnPropertyChanged("swSelezionato");
            }
        }

        /// <summary>
        /// Kept as an ordinary string property that raises a change notification like the rest, so
        /// any listener can read its value.
        /// </summary>
        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.CodeAnalysis.CSharp.Style", "IDE0037:C#: semplificazione task inferrable", Justification = "<in sospeso>")]

        public string CoverManagerAPIKEY
        {
            get
            {
                return this.covermanagerapikey;
            }

            set
            {
                this.covermanagerapikey = value;
                this.OnPropertyChanged("CoverManagerAPIKEY");
            }
        }

    }
}
