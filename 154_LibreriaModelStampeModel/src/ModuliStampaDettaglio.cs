/*
 * Holds one field of a print layout: its IdModulo and IdSegnalibro, a TestoFisso, its place and
 * size (PosizioneX, PosizioneY, Altezza, Larghezza), Font and DimensioneFont, three style flags,
 * an Allineamento code, CodiceNazione, LunghezzaDescrizione, Formato and Rigo. Each stored
 * property saves to its private field and passes its own name to the inherited OnPropertyChanged.
 * OrdineClasse numbers IdModulo through Rigo from 0 to 16, and Id and DescrizioneSegnalibro are
 * left out. DescrizioneAllineamento is the only computed member; it turns the stored Allineamento
 * code into a word.
 */
using Libreria;

namespace LibreriaModelStampe.Model
{
    /// <summary>
    /// One positioned field of a print layout: IdModulo links it to bridator ModuliStampa, and
    /// IdSegnalibro selects the data item printed unless fixed text is used.
    /// </summary>
    public class ModuliStampaDettaglio : ZENRELORModel
    {
        private int id;
        private int idmodulo;
        private int idsegnalibro;
        private string testofisso;
        /// <summary>
        /// Position and size are plain ints with no unit or bound set here, so negative values are
        /// stored unchanged.
        /// </summary>
        private int posizionex;
        private int posizioney;
        private int altezza;
        private int larghezza;
        private string font;
        private int dimensionefont;
        private bool swgrassetto;
        private bool swsottolineato;
        private bool swcorsivo;
        private string allineamento;
        private string codicenazione;
        private int lunghezzadescrizione;
        private string formato;
        private int rigo;
        private string descrizionesegnalibro;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        [OrdineClasse(Valore = 0)]
        public int IdModulo
        {
            get { return idmodulo; }
            set
            {
                idmodulo = value;
                OnPropertyChanged("IdModulo");
            }
        }

        [OrdineClasse(Valore = 1)]
        public int IdSegnalibro
        {
            get { return idsegnalibro; }
            set
            {
                idsegnalibro = value;
                OnPropertyChanged("IdSegnalibro");
            }
        }

        /// <summary>
        /// TestoFisso and IdSegnalibro are independent: setting one neither clears the other nor
        /// raises a change for it. With no constructor, TestoFisso starts null and IdSegnalibro
        /// starts at 0.
        /// </summary>
        [OrdineClasse(Valore = 2)]
        public string TestoFisso
        {
            get { return testofisso; }
            set
            {
                testofisso = value;
                OnPropertyChanged("TestoFisso");
            }
        }

        [OrdineClasse(Valore = 3)]
        public int PosizioneX
        {
            get { return posizionex; }
            set
            {
                posizionex = value;
                OnPropertyChanged("PosizioneX");
            }
        }

        [OrdineClasse(Valore = 4)]
        public int PosizioneY
        {
            get { return posizioney; }
            set
            {
                posizioney = value;
                OnPropertyChanged("PosizioneY");
            }
        }

        [OrdineClasse(Valore = 5)]
        public int Altezza
        {
            get { return altezza; }
            set
            {
                altezza = value;
                OnPropertyChanged("Altezza");
            }
        }

        [OrdineClasse(Valore = 6)]
        public int Larghezza
        {
            get { return larghezza; }
            set
            {
                larghezza = value;
                OnPropertyChanged("Larghezza");
            }
        }

        /// <summary>
        /// Font holds free text that nothing here checks, and a DimensioneFont of 0 is kept as is.
        /// </summary>
        [OrdineClasse(Valore = 7)]
        public string Font
        {
            get { return font; }
            set
            {
                font = value;
                OnPropertyChanged("Font");
            }
        }

        [OrdineClasse(Valore = 8)]
        public int DimensioneFont
        {
            get { return dimensionefont; }
            set
            {
                dimensionefont = value;
                OnPropertyChanged("DimensioneFont");
            }
        }

        /// <summary>
        /// swGrassetto, swSottolineato and swCorsivo are separate bools, so any combination of them
        /// can be set. Each starts false.
        /// </summary>
        [OrdineClasse(Valore = 9)]
        public bool swGrassetto
        {
            get { return swgrassetto; }
            set
            {
                swgrassetto = value;
                OnPropertyChanged("swGrassetto");
            }
        }

        [OrdineClasse(Valore = 10)]
        public bool swSottolineato
        {
            get { return swsottolineato; }
            set
            {
                swsottolineato = value;
                OnPropertyChanged("swSottolineato");
            }
        }

        [OrdineClasse(Valore = 11)]
        public bool swCorsivo
        {
            get { return swcorsivo; }
            set
            {
                swcorsivo = value;
                OnPropertyChanged("swCorsivo");
            }
        }

        [OrdineClasse(Valore = 12)]
        public string Allineamento
        {
            get { return allineamento; }
            set
            {
                allineamento = value;
                OnPropertyChanged("Allineamento");
            }
        }

        [OrdineClasse(Valore = 13)]
        public string CodiceNazione
        {
            get { return codicenazione; }
            set
            {
                codicenazione = value;
                OnPropertyChanged("CodiceNazione");
            }
        }

        [OrdineClasse(Valore = 14)]
        public int LunghezzaDescrizione
        {
            get { return lunghezzadescrizione; }
            set
            {
                lunghezzadescrizione = value;
                OnPropertyChanged("LunghezzaDescrizione");
            }
        }

        [OrdineClasse(Valore = 15)]
        public string Formato
        {
            get { return formato; }
            set
            {
                formato = value;
                OnPropertyChanged("Formato");
            }
        }

        [OrdineClasse(Valore = 16)]
        public int Rigo
        {
            get { return rigo; }
            set
            {
                rigo = value;
                OnPropertyChanged("Rigo");
            }
        }

        /// <summary>
        /// DescrizioneSegnalibro has no OrdineClasse and is set separately from IdSegnalibro. No
        /// code here fills it from the id, so it holds whatever the caller last assigned.
        /// </summary>
        public string DescrizioneSegnalibro
        {
            get { return descrizionesegnalibro; }
            set
            {
                descrizionesegnalibro = value;
                OnPropertyChanged("DescrizioneSegnalibro");
            }
        }

        /// <summary>
        /// This property is read-only and recomputed on every get from Allineamento, so it has no
        /// backing field. The Allineamento setter raises only "Allineamento", so a change there
        /// sends no notice under this property's name.
        /// </summary>
        public string DescrizioneAllineamento
        {
            get
            {
                string descrizioneAllineamento = string.Empty;
                // The match is exact and case-sensitive: "L" gives SINISTRA, "C" gives CENTRATO
                // and "R" gives DESTRA. Values such as "l", "LEFT", an empty string or null all
                // fall to default.
                switch (Allineamento)
                {
                    case "L":
                        descrizioneAllineamento = "SINISTRA";
                        break;
                    case "C":
                        descrizioneAllineamento = "CENTRATO";
                        break;
                    case "R":
                        descrizioneAllineamento = "DESTRA";
                        break;
                    // Unknown codes leave the initial string.Empty, so the result is never null
                    // and an unmapped Allineamento gives a blank description.
                    default:
                        break;
                }
                return descrizioneAllineamento;
            }

        }

    }
}
