/*
 * Holds one import layout record. Codice and Descrizione identify it, and TipoImport,
 * swPrezziIvati and TipoCarico hold its general settings. The other properties give integer
 * Posizione and Larghezza values, some with a decimals width, for items from NumeroDocumento
 * through QuantitaKG, plus a few string values. Each property stores into its private field and
 * then calls the inherited OnPropertyChanged with its own name. Validation runs through
 * IDataErrorInfo: the indexer demands a non-empty Codice and records the outcome in the inherited
 * IsValid flag, while Error reports nothing. No other value is checked.
 */
using Libreria;
using System.ComponentModel;

namespace LibreriaModelStampe.Model
{
    /// <summary>
    /// Implements IDataErrorInfo on top of ZENRELORModel. The IsValid flag that the indexer writes
    /// is not declared in this class, so it comes from the base class.
    /// </summary>
    public class TabellaImportFP : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string codice;
        private string descrizione;
        private string tipoimport;
        private bool swprezziivati;
        private string tipocarico;
        /// <summary>
        /// From here on the ints mostly come in pairs of a ...Posizione and a ...Larghezza, and
        /// some items add a ...DecimaliLarghezza. All of them default to 0, and nothing here checks
        /// them against each other or against zero.
        /// </summary>
        private int numerodocumentoposizione;
        private int numerodocumentolarghezza;
        /// <summary>
        /// For the document date, day and month have only a position, while year has both a
        /// position and its own width, DataDocumentoAnnoLarghezza. The expiry date fields below
        /// repeat that shape.
        /// </summary>
        private int datadocumentogiornoposizione;
        private int datadocumentomeseposizione;
        private int datadocumentoannoposizione;
        private int datadocumentoannolarghezza;
        private int codicearticoloposizione;
        private int codicearticololarghezza;
        private int codicebarraposizione;
        private int codicebarralarghezza;
        
        /// <summary>
        /// These two backing fields, spelled desccrizione..., sit behind
        /// DescrizioneArticoloPosizione and DescrizioneArticoloLarghezza, so a search by the
        /// property name will not find them.
        /// </summary>
        private int desccrizionearticoloposizione;
        private int desccrizionearticololarghezza;
        private int pezziconfezioneposizione;
        private int pezziconfezionelarghezza;
        private int pezziconfezionedecimalilarghezza;
        private int quantitaposizione;
        private int quantitalarghezza;
        private int quantitadecimalilarghezza;
        private int prezzoposizione;
        private int prezzolarghezza;
        private int prezzodecimalilarghezza;
        private int sconto1posizione;
        private int sconto1larghezza;
        private int sconto2posizione;
        private int sconto2larghezza;
        private int sconto3posizione;
        private int sconto3larghezza;
        /// <summary>
        /// One decimals width is shared by all three discounts, so Sconto1, Sconto2 and Sconto3
        /// cannot be given different decimal counts.
        /// </summary>
        private int scontodecimalilarghezza;
        private int omaggioposizione;
        private int omaggiolarghezza;
        /// <summary>
        /// omaggiovalore, and quantitakgvalore below, are strings rather than ints, unlike the
        /// position and width settings around them.
        /// </summary>
        private string omaggiovalore;
        private int lottoposizione;
        private int lottolarghezza;
        private int datascadenzagiornoposizione;
        private int datascadenzameseposizione;
        private int datascadenzaannoposizione;
        private int datascadenzaannolarghezza;

        /// <summary>
        /// The two FE code fields are strings and have no position or width partner.
        /// </summary>
        private string codicearticolofe;
        private string codicebarrefe;
        private int unitamisuraposizione;
        private int unitamisuralarghezza;
        private int quantitakgposizione;
        private int quantitakglarghezza;
        private int quantitakgdecimalilarghezza;
        private string quantitakgvalore;

        /// <summary>
        /// Id, Codice and Descrizione carry no OrdineClasse; the numbered sequence begins at
        /// TipoImport with 0. Id has no validation either, so 0 or a repeated Id passes the
        /// indexer.
        /// </summary>
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Codice is the only value the validation indexer looks at. Clearing it to null or ""
        /// makes every later indexer call set IsValid to false, whatever column is asked.
        /// </summary>
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        /// <summary>
        /// As far as the indexer goes, Descrizione is optional: a null or empty Descrizione still
        /// leaves IsValid true when Codice is set.
        /// </summary>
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
        /// TipoImport and TipoCarico are free strings with no value list enforced here, so any
        /// text, empty or null, is stored.
        /// </summary>
        [OrdineClasse(Valore = 0)]
        public string TipoImport
        {
            get { return tipoimport; }
            set
            {
                tipoimport = value;
                OnPropertyChanged("TipoImport");
            }
        }

        /// <summary>
        /// This is a plain bool that is false by default, and nothing in this class uses it to
        /// change a price.
        /// </summary>
        [OrdineClasse(Valore = 1)]
        public bool swPrezziIvati
        {
            get { return swprezziivati; }
            set
            {
                swprezziivati = value;
                OnPropertyChanged("swPrezziIvati");
            }
        }

        [OrdineClasse(Valore = 2)]
        public string TipoCarico
        {
            get { return tipocarico;}
            set
            {
                tipocarico = value;
                OnPropertyChanged("TipoCarico");
            }
        }

        /// <summary>
        /// Like every setter in the class, this one stores the value first and then calls
        /// OnPropertyChanged with the exact property name, even when the value is unchanged.
        /// </summary>
        [OrdineClasse(Valore = 3)]
        public int NumeroDocumentoPosizione
        {
            get { return numerodocumentoposizione; }
            set
            {
                numerodocumentoposizione = value;
                OnPropertyChanged("NumeroDocumentoPosizione");
            }
        }

        [OrdineClasse(Valore = 4)]
        public int NumeroDocumentoLarghezza
        {
            get { return numerodocumentolarghezza; }
            set
            {
                numerodocumentolarghezza = value;
                OnPropertyChanged("NumeroDocumentoLarghezza");
            }
        }

        [OrdineClasse(Valore = 5)]
        public int DataDocumentoGiornoPosizione
        {
            get { return datadocumentogiornoposizione; }
            set
            {
                datadocumentogiornoposizione = value;
                OnPropertyChanged("DataDocumentoGiornoPosizione");
            }
        }

        [OrdineClasse(Valore = 6)]
        public int DataDocumentoMesePosizione
        {
            get { return datadocumentomeseposizione; }
            set
            {
                datadocumentomeseposizione = value;
                OnPropertyChanged("DataDocumentoMesePosizione");
            }
        }

        [OrdineClasse(Valore = 7)]
        public int DataDocumentoAnnoPosizione
        {
            get { return datadocumentoannoposizione; }
            set
            {
                datadocumentoannoposizione = value;
                OnPropertyChanged("DataDocumentoAnnoPosizione");
            }
        }

        [OrdineClasse(Valore = 8)]
        public int DataDocumentoAnnoLarghezza
        {
            get { return datadocumentoannolarghezza; }
            set
            {
                datadocumentoannolarghezza = value;
                OnPropertyChanged("DataDocumentoAnnoLarghezza");
            }
        }

        /// <summary>
        /// CodiceArticolo and CodiceBarra each have a position and width here and a separate FE
        /// string near the end. This class does not tie the two sets together.
        /// </summary>
        [OrdineClasse(Valore = 9)]
        public int CodiceArticoloPosizione
        {
            get { return codicearticoloposizione; }
            set
            {
                codicearticoloposizione = value;
                OnPropertyChanged("CodiceArticoloPosizione");
            }
        }

        [OrdineClasse(Valore = 10)]
        public int CodiceArticoloLarghezza
        {
            get { return codicearticololarghezza; }
            set
            {
                codicearticololarghezza = value;
                OnPropertyChanged("CodiceArticoloLarghezza");
            }
        }

        [OrdineClasse(Valore = 11)]
        public int CodiceBarraPosizione
        {
            get { return codicebarraposizione; }
            set
            {
                codicebarraposizione = value;
                OnPropertyChanged("CodiceBarraPosizione");
            }
        }

        [OrdineClasse(Valore = 12)]
        public int CodiceBarraLarghezza
        {
            get { return codicebarralarghezza; }
            set
            {
                codicebarralarghezza = value;
                OnPropertyChanged("CodiceBarraLarghezza");
            }
        }

        [OrdineClasse(Valore = 13)]
        public int DescrizioneArticoloPosizione
        {
            get { return desccrizionearticoloposizione; }
            set
            {
                desccrizionearticoloposizione = value;
                OnPropertyChanged("DescrizioneArticoloPosizione");
            }
        }

        [OrdineClasse(Valore = 14)]
        public int DescrizioneArticoloLarghezza
        {
            get { return desccrizionearticololarghezza; }
            set
            {
                desccrizionearticololarghezza = value;
                OnPropertyChanged("DescrizioneArticoloLarghezza");
            }
        }

        [OrdineClasse(Valore = 15)]
        public int PezziConfezionePosizione
        {
            get { return pezziconfezioneposizione; }
            set
            {
                pezziconfezioneposizione = value;
                OnPropertyChanged("PezziConfezionePosizione");
            }
        }

        [OrdineClasse(Valore = 16)]
        public int PezziConfezioneLarghezza
        {
            get { return pezziconfezionelarghezza; }
            set
            {
                pezziconfezionelarghezza = value;
                OnPropertyChanged("PezziConfezioneLarghezza");
            }
        }

        /// <summary>
        /// PezziConfezione, Quantita, Prezzo and QuantitaKG each pair a ...DecimaliLarghezza with
        /// their width, and the class treats the two as independent numbers.
        /// </summary>
        [OrdineClasse(Valore = 17)]
        public int PezziConfezioneDecimaliLarghezza
        {
            get { return pezziconfezionedecimalilarghezza; }
            set
            {
                pezziconfezionedecimalilarghezza = value;
                OnPropertyChanged("PezziConfezioneDecimaliLarghezza");
            }
        }

        [OrdineClasse(Valore = 18)]
        public int QuantitaPosizione
        {
            get { return quantitaposizione; }
            set
            {
                quantitaposizione = value;
                OnPropertyChanged("QuantitaPosizione");
            }
        }

        [OrdineClasse(Valore = 19)]
        public int QuantitaLarghezza
        {
            get { return quantitalarghezza; }
            set
            {
                quantitalarghezza = value;
                OnPropertyChanged("QuantitaLarghezza");
            }
        }

        [OrdineClasse(Valore = 20)]
        public int QuantitaDecimaliLarghezza
        {
            get { return quantitadecimalilarghezza; }
            set
            {
                quantitadecimalilarghezza = value;
                OnPropertyChanged("QuantitaDecimaliLarghezza");
            }
        }

        [OrdineClasse(Valore = 21)]
        public int PrezzoPosizione
        {
            get { return prezzoposizione; }
            set
            {
                prezzoposizione = value;
                OnPropertyChanged("PrezzoPosizione");
            }
        }

        [OrdineClasse(Valore = 22)]
        public int PrezzoLarghezza
        {
            get { return prezzolarghezza; }
            set
            {
                prezzolarghezza = value;
                OnPropertyChanged("PrezzoLarghezza");
            }
        }

        [OrdineClasse(Valore = 23)]
        public int PrezzoDecimaliLarghezza
        {
            get { return prezzodecimalilarghezza; }
            set
            {
                prezzodecimalilarghezza = value;
                OnPropertyChanged("PrezzoDecimaliLarghezza");
            }
        }

        /// <summary>
        /// Each discount has its own position and width, so a layout can leave Sconto2 or Sconto3
        /// at 0 without touching Sconto1. The class gives 0 no special meaning.
        /// </summary>
        [OrdineClasse(Valore = 24)]
        public int Sconto1Posizione
        {
            get { return sconto1posizione; }
            set
            {
                sconto1posizione = value;
                OnPropertyChanged("Sconto1Posizione");
            }
        }

        [OrdineClasse(Valore = 25)]
        public int Sconto1Larghezza
        {
            get { return sconto1larghezza; }
            set
            {
                sconto1larghezza = value;
                OnPropertyChanged("Sconto1Larghezza");
            }
        }

        [OrdineClasse(Valore = 26)]
        public int Sconto2Posizione
        {
            get { return sconto2posizione; }
            set
            {
                sconto2posizione = value;
                OnPropertyChanged("Sconto2Posizione");
            }
        }

        [OrdineClasse(Valore = 27)]
        public int Sconto2Larghezza
        {
            get { return sconto2larghezza; }
            set
            {
                sconto2larghezza = value;
                OnPropertyChanged("Sconto2Larghezza");
            }
        }

        [OrdineClasse(Valore = 28)]
        public int Sconto3Posizione
        {
            get { return sconto3posizione; }
            set
            {
                sconto3posizione = value;
                OnPropertyChanged("Sconto3Posizione");
            }
        }

        [OrdineClasse(Valore = 29)]
        public int Sconto3Larghezza
        {
            get { return sconto3larghezza; }
            set
            {
                sconto3larghezza = value;
                OnPropertyChanged("Sconto3Larghezza");
            }
        }

        [OrdineClasse(Valore = 30)]
        public int ScontoDecimaliLarghezza
        {
            get { return scontodecimalilarghezza; }
            set
            {
                scontodecimalilarghezza = value;
                OnPropertyChanged("ScontoDecimaliLarghezza");
            }
        }

        /// <summary>
        /// Omaggio has a position, a width and a string value. QuantitaKG below has the same three
        /// plus a decimals width.
        /// </summary>
        [OrdineClasse(Valore = 31)]
        public int OmaggioPosizione
        {
            get { return omaggioposizione; }
            set
            {
                omaggioposizione = value;
                OnPropertyChanged("OmaggioPosizione");
            }
        }

        [OrdineClasse(Valore = 32)]
        public int OmaggioLarghezza
        {
            get { return omaggiolarghezza; }
            set
            {
                omaggiolarghezza = value;
                OnPropertyChanged("OmaggioLarghezza");
            }
        }

        [OrdineClasse(Valore = 33)]
        public string OmaggioValore
        {
            get { return omaggiovalore; }
            set
            {
                omaggiovalore = value;
                OnPropertyChanged("OmaggioValore");
            }
        }

        [OrdineClasse(Valore = 34)]
        public int LottoPosizione
        {
            get { return lottoposizione; }
            set
            {
                lottoposizione = value;
                OnPropertyChanged("LottoPosizione");
            }
        }

        [OrdineClasse(Valore = 35)]
        public int LottoLarghezza
        {
            get { return lottolarghezza; }
            set
            {
                lottolarghezza = value;
                OnPropertyChanged("LottoLarghezza");
            }
        }

        [OrdineClasse(Valore = 36)]
        public int DataScadenzaGiornoPosizione
        {
            get { return datascadenzagiornoposizione; }
            set
            {
                datascadenzagiornoposizione = value;
                OnPropertyChanged("DataScadenzaGiornoPosizione");
            }
        }

        [OrdineClasse(Valore = 37)]
        public int DataScadenzaMesePosizione
        {
            get { return datascadenzameseposizione; }
            set
            {
                datascadenzameseposizione = value;
                OnPropertyChanged("DataScadenzaMesePosizione");
            }
        }

        [OrdineClasse(Valore = 38)]
        public int DataScadenzaAnnoPosizione
        {
            get { return datascadenzaannoposizione; }
            set
            {
                datascadenzaannoposizione = value;
                OnPropertyChanged("DataScadenzaAnnoPosizione");
            }
        }

        [OrdineClasse(Valore = 39)]
        public int DataScadenzaAnnoLarghezza
        {
            get { return datascadenzaannolarghezza; }
            set
            {
                datascadenzaannolarghezza = value;
                OnPropertyChanged("DataScadenzaAnnoLarghezza");
            }
        }

        [OrdineClasse(Valore = 40)]
        public string CodiceArticoloFE
        {
            get { return codicearticolofe; }
            set
            {
                codicearticolofe = value;
                OnPropertyChanged("CodiceArticoloFE");
            }
        }

        [OrdineClasse(Valore = 41)]
        public string CodiceBarreFE
        {
            get { return codicebarrefe; }
            set
            {
                codicebarrefe = value;
                OnPropertyChanged("CodiceBarreFE");
            }
        }

        [OrdineClasse(Valore = 42)]
        public int UnitaMisuraPosizione
        {
            get { return unitamisuraposizione; }
            set
            {
                unitamisuraposizione = value;
                OnPropertyChanged("UnitaMisuraPosizione");
            }
        }

        [OrdineClasse(Valore = 43)]
        public int UnitaMisuraLarghezza
        {
            get { return unitamisuralarghezza; }
            set
            {
                unitamisuralarghezza = value;
                OnPropertyChanged("UnitaMisuraLarghezza");
            }
        }

        [OrdineClasse(Valore = 44)]
        public int QuantitaKGPosizione
        {
            get { return quantitakgposizione; }
            set
            {
                quantitakgposizione = value;
                OnPropertyChanged("QuantitaKGPosizione");
            }
        }

        [OrdineClasse(Valore = 45)]
        public int QuantitaKGLarghezza
        {
            get { return quantitakglarghezza; }
            set
            {
                quantitakglarghezza = value;
                OnPropertyChanged("QuantitaKGLarghezza");
            }
        }

        [OrdineClasse(Valore = 46)]
        public int QuantitaKGDecimaliLarghezza
        {
            get { return quantitakgdecimalilarghezza; }
            set
            {
                quantitakgdecimalilarghezza = value;
                OnPropertyChanged("QuantitaKGDecimaliLarghezza");
            }
        }

        /// <summary>
        /// This is the last property in the OrdineClasse sequence. The values run from 0 to 47 here
        /// without gaps, and each is used once.
        /// </summary>
        [OrdineClasse(Valore = 47)]
        public string QuantitaKGValore
        {
            get { return quantitakgvalore; }
            set
            {
                quantitakgvalore = value;
                OnPropertyChanged("QuantitaKGValore");
            }
        }

        #region CheckErrori

        /// <summary>
        /// Always returns null, so the object as a whole never reports an error; all checking goes
        /// through the indexer below.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Works the same for every columnName: it resets IsValid to true, then sets it back to
        /// false when Codice is null or empty, so after any call IsValid reflects only Codice. The
        /// message comes back only when the column asked for is "Codice". For example, with Codice
        /// "" a call for "Descrizione" returns null yet leaves IsValid false, and a call for
        /// "Codice" returns "Campo obbligatorio". With Codice "A1", both calls return null and
        /// IsValid stays true.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Resetting first matters: without it, a false left by an earlier call with an
                // empty Codice would stay after Codice was filled in.
                IsValid = true;
                string obbligatorio = "Campo obbligatorio";
                // Starts null, so every column other than Codice, and Codice itself when it is
                // filled, reports no error.
                string risultato = null;

                // IsNullOrEmpty treats only null and "" as missing, so a Codice made of spaces
                // passes.
                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    // The column name comparison is exact and case-sensitive, so a call for
                    // "codice" gets null.
                    if (columnName == "Codice")
                        risultato = obbligatorio;
                }
                // Under IDataErrorInfo, null here means no error for the column asked for.
                return risultato;
            }
        }

        #endregion
    }
}
