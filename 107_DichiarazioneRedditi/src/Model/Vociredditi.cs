/*
 * Defines a return line: description, VAT amount type, digit count, rate, register, form section
 * and code, sign, formula, IRAP section, and the row positions of its amount and tax.
 * ListaEsercizi carries per-year Vociredditiesercizio rows, each with its own Quadro and row
 * positions. Setters store the field and raise OnPropertyChanged with the property name as a
 * string literal. The indexer validates for IDataErrorInfo, and Riga and Colonna split Codice into
 * a row and a column.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Xml.Serialization;

namespace DichiarazioneRedditi.Model
{
    public class Vociredditi : ZENRELORModel, IDataErrorInfo
    {
		private int id;
		private string descrizione;
		private string tipoimportoiva;
		private int numerocifre;
		private decimal? aliquota;
		private string registro;
		private string quadro;
		private string codice;
		private string segno;
		private string formula;
		private string sezioneirap;
		/// <summary>
		/// Starts null, and nothing in this class creates the collection, so readers must handle
		/// null.
		/// </summary>
		private ObservableCollection<Vociredditiesercizio> listaesercizi;
        private int posizionerigoimporto;
        private int? posizionerigoimposta;

        public int Id
		{
			get
			{
				return id;
			}
			set
			{
				id = value;
				OnPropertyChanged("Id");
			}
		}
		
		/// <summary>
		/// Length and digit attributes in this class are metadata only; the setters store whatever
		/// value they are given.
		/// </summary>
		[LunghezzaMax(100)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        [LunghezzaMax(2)]
        public string TipoImportoIva // Imponibile o imposta
        {
            get
            {
                return tipoimportoiva;
            }
            set
            {
                tipoimportoiva = value;
                OnPropertyChanged("TipoImportoIva");
            }
        }

        [CifreIntere(2)]
        public int NumeroCifre
        {
            get
            {
                return numerocifre;
            }
            set
            {
                numerocifre = value;
                OnPropertyChanged("NumeroCifre");
            }
        }

        /// <summary>
        /// A null rate is allowed, and the indexer does not flag it.
        /// </summary>
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? Aliquota
        {
            get
            {
                return aliquota;
            }
            set
            {
                aliquota = value;
                OnPropertyChanged("Aliquota");
            }
        }

        [LunghezzaMax(2)]
        public string Registro
        {
            get
            {
                return registro;
            }
            set
            {
                registro = value;
                OnPropertyChanged("Registro");
            }
        }

        [LunghezzaMax(20)]
        public string Quadro
        {
            get
            {
                return quadro;
            }
            set
            {
                quadro = value;
                OnPropertyChanged("Quadro");
            }
        }


        [LunghezzaMax(20)]
        public string Codice
        {
            get
            {
                return codice;
            }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        [LunghezzaMax(2)]
        public string Segno
        {
            get
            {
                return segno;
            }
            set
            {
                segno = value;
                OnPropertyChanged("Segno");
            }
        }

        [LunghezzaMax(50)]
        public string Formula
        {
            get
            {
                return formula;
            }
            set
            {
                formula = value;
                OnPropertyChanged("Formula");
            }
        }

        [LunghezzaMax(5)]
        public string Sezioneirap
        {
            get
            {
                return sezioneirap;
            }
            set
            {
                sezioneirap = value;
                OnPropertyChanged("Sezioneirap");
            }
        }

        // Validazione

        public string Error
        {
            // Always null; errors are reported per property, through the indexer only.
            get { return null; }
        }

        /// <summary>
        /// Returns "Campo obbligatorio" for Descrizione when it is null or empty, and for
        /// NumeroCifre when it is 0; every other column gets null. Example: with Descrizione
        /// "Ricavi" and NumeroCifre 0, asking for "Descrizione" returns null, while IsValid ends
        /// false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset here so IsValid reflects only this call, which evaluates both rules
                // whatever column is asked.
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string strRit = null;

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == nameof(Descrizione))
                    {
                        strRit = messaggio;
                    }
                }

                // 0 is the int default, so a newly built line fails until a digit count is set.
                if (NumeroCifre == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(NumeroCifre))
                    {
                        strRit = messaggio;
                    }
                }
                return strRit;
            }
        }

        /// <summary>
        /// Replacing the collection raises the change notice. Adding or removing rows does not
        /// raise one for this property; only the collection's own event fires.
        /// </summary>
        public ObservableCollection<Vociredditiesercizio>? ListaEsercizi
        {
            get { return listaesercizi; }
            set
            {
                listaesercizi = value;
                OnPropertyChanged("ListaEsercizi");
            }
        }

        /// <summary>
        /// Not checked by this class's validation, unlike the same property on
        /// Vociredditiesercizio, where 0 is flagged.
        /// </summary>
        [CifreIntere(4)]
        public int PosizioneRigoImporto
        {
            get { return posizionerigoimporto; }
            set
            {
                posizionerigoimporto = value;
                OnPropertyChanged("PosizioneRigoImporto");
            }
        }

        /// <summary>
        /// Nullable, and neither this class nor Vociredditiesercizio requires it.
        /// </summary>
        [CifreIntere(4)]
        public int? PosizioneRigoImposta
        {
            get { return posizionerigoimposta;}
            set
            {
                posizionerigoimposta = value;
                OnPropertyChanged("PosizioneRigoImposta");
            }
        }

        /// <summary>
        /// Row and column of the line, read from Codice, which writes a column as a trailing
        /// lower-case letter (a = 1, b = 2...): "VF29d" is row VF29, column 4; "VL8" is row VL8,
        /// column 0.
        /// </summary>
        public string Riga => string.IsNullOrEmpty(Codice) || !char.IsLower(Codice[^1]) ? Codice : Codice[..^1];

        /// <summary>
        /// Letters after 'd' keep counting, so 'z' gives 26, and the one-letter code "b" gives
        /// column 2 with Riga "". A null or empty Codice, or one ending in a digit or a capital as
        /// in "VF29D", gives 0 and leaves Riga equal to Codice, null included.
        /// </summary>
        public int Colonna => string.IsNullOrEmpty(Codice) || !char.IsLower(Codice[^1]) ? 0 : Codice[^1] - 'a' + 1;
    }
}
