/*
 * Holds the settings of one print module as plain properties: TipoInterfaccia, a Righe by Colonne
 * grid with Altezza and Larghezza, two margins, TipoEtichetta and Distanza, six nullable serial
 * settings, PercorsoEtichetta and swRiquadro. Every property keeps its value in a private field
 * and, on set, passes its own name to the inherited OnPropertyChanged. OrdineClasse gives the
 * properties from TipoInterfaccia to swRiquadro the values 0 to 16, one each and in declaration
 * order, while Id, TipoTabella and Descrizione carry none. No member computes, checks or limits a
 * value.
 */
using Libreria;

namespace LibreriaModelStampe.Model
{
    /// <summary>
    /// Derives from ZENRELORModel, which supplies the OnPropertyChanged every setter calls. The
    /// class has no constructor, so every int starts at 0, every string and int? starts at null,
    /// and swRiquadro starts at false.
    /// </summary>
    public class ModuliStampa : ZENRELORModel
    {
        private int id;
        private string tipotabella;
        private string descrizione;
        private string tipointerfaccia;
        private int righe;
        private int colonne;
        private int altezza;
        private int larghezza;
        private int marginesinistro;
        private int marginesuperiore;
        private string tipoetichetta;
        private int distanza;
        /// <summary>
        /// The six serial fields are int? rather than int, so a value never given stays null and is
        /// not confused with 0.
        /// </summary>
        private int? serialeportacom;
        private int? serialebaud;
        private int? serialeparity;
        private int? serialedatabits;
        private int? serialestopbits;
        private int? serialehandshake;
        private string percorsoetichetta;
        private bool swriquadro;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                // The name string has to match the property name exactly. The setter compares
                // nothing first, so assigning the current value still calls OnPropertyChanged.
                // Every setter below follows this same pattern.
                OnPropertyChanged("Id");
            }
        }

        public string TipoTabella
        {
            get { return tipotabella; }
            set
            {
                tipotabella = value;
                OnPropertyChanged("TipoTabella");
            }
        }

        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// Valore numbering starts at 0 here, because Id, TipoTabella and Descrizione above have no
        /// OrdineClasse.
        /// </summary>
        [OrdineClasse(Valore = 0)]
        public string TipoInterfaccia
        {
            get { return tipointerfaccia; }
            set
            {
                tipointerfaccia = value;
                OnPropertyChanged("TipoInterfaccia");
            }
        }

        [OrdineClasse(Valore = 1)]
        public int Righe
        {
            get { return righe; }
            set
            {
                righe = value;
                OnPropertyChanged("Righe");
            }
        }

        [OrdineClasse(Valore = 2)]
        public int Colonne
        {
            get { return colonne; }
            set
            {
                colonne = value;
                OnPropertyChanged("Colonne");
            }
        }

        [OrdineClasse(Valore = 3)]
        public int Altezza
        {
            get { return altezza; }
            set
            {
                altezza = value;
                OnPropertyChanged("Altezza");
            }
        }

        [OrdineClasse(Valore = 4)]
        public int Larghezza
        {
            get { return larghezza; }
            set
            {
                larghezza = value;
                OnPropertyChanged("Larghezza");
            }
        }

        [OrdineClasse(Valore = 5)]
        public int MargineSinistro
        {
            get { return marginesinistro; }
            set
            {
                marginesinistro = value;
                OnPropertyChanged("MargineSinistro");
            }
        }

        [OrdineClasse(Valore = 6)]
        public int MargineSuperiore
        {
            get { return marginesuperiore; }
            set
            {
                marginesuperiore = value;
                OnPropertyChanged("MargineSuperiore");
            }
        }

        [OrdineClasse(Valore = 7)]
        public string TipoEtichetta
        {
            get { return tipoetichetta; }
            set
            {
                tipoetichetta = value;
                OnPropertyChanged("TipoEtichetta");
            }
        }

        /// <summary>
        /// Distanza, like the size and margin ints above it, is stored with no range check, so zero
        /// or negative values are kept as given.
        /// </summary>
        [OrdineClasse(Valore = 8)]
        public int Distanza
        {
            get { return distanza; }
            set
            {
                distanza = value;
                OnPropertyChanged("Distanza");
            }
        }

        [OrdineClasse(Valore = 9)]
        public int? SerialePortaCom
        {
            get { return serialeportacom; }
            set
            {
                // Null is stored as given, and no range check applies, so a zero or negative port
                // number is kept as well.
                serialeportacom = value;
                OnPropertyChanged("SerialePortaCom");
            }
        }

        [OrdineClasse(Valore = 10)]
        public int? SerialeBaud
        {
            get { return serialebaud; }
            set
            {
                serialebaud = value;
                OnPropertyChanged("SerialeBaud");
            }
        }

        [OrdineClasse(Valore = 11)]
        public int? SerialeParity
        {
            get { return serialeparity; }
            set
            {
                serialeparity = value;
                OnPropertyChanged("SerialeParity");
            }
        }

        [OrdineClasse(Valore = 12)]
        public int? SerialeDataBits
        {
            get { return serialedatabits; }
            set
            {
                serialedatabits = value;
                OnPropertyChanged("SerialeDataBits");
            }
        }

        [OrdineClasse(Valore = 13)]
        public int? SerialeStopBits
        {
            get { return serialestopbits; }
            set
            {
                serialestopbits = value;
                OnPropertyChanged("SerialeStopBits");
            }
        }

        [OrdineClasse(Valore = 14)]
        public int? SerialeHandshake
        {
            get { return serialehandshake; }
            set
            {
                serialehandshake = value;
                OnPropertyChanged("SerialeHandshake");
            }
        }

        [OrdineClasse(Valore = 15)]
        public string PercorsoEtichetta
        {
            get { return percorsoetichetta; }
            set
            {
                percorsoetichetta = value;
                OnPropertyChanged("PercorsoEtichetta");
            }
        }

        [OrdineClasse(Valore = 16)]
        public bool swRiquadro
        {
            get { return swriquadro; }
            set
            {
                swriquadro = value;
                // The notified name keeps the lower-case sw prefix, matching the property as
                // declared. Renaming one without the other breaks the pairing.
                OnPropertyChanged("swRiquadro");
            }
        }

    }
}
