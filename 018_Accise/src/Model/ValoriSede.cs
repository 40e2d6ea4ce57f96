/*
 * Holds per-site default values under a required Codice, as bindable properties whose setters
 * store the value and raise OnPropertyChanged with the property name. Each of the thirty-six slot
 * properties carries an OrdineClasse value, and these number the slots in one run from 0 to 35:
 * Grado first, then Capacita, then Contrassegno. The IDataErrorInfo indexer checks only Codice, so
 * every slot may keep its default value.
 */
using System.ComponentModel;
using Libreria;

namespace Accise.Model
{
    /// <summary>
    /// Per-site defaults kept in three groups of twelve slots: Grado, Capacita and Contrassegno,
    /// with suffixes 01 to 12. Slot NN in one group shares bridator suffix with slot NN in the others.
    /// </summary>
    public class ValoriSede : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string codice;
        /// <summary>
        /// The Grado and Capacita fields are non-nullable decimals, so an unset slot reads 0 and
        /// cannot be told apart from an explicit zero.
        /// </summary>
        private decimal grado01;
        private decimal grado02;
        private decimal grado03;
        private decimal grado04;
        private decimal grado05;
        private decimal grado06;
        private decimal grado07;
        private decimal grado08;
        private decimal grado09;
        private decimal grado10;
        private decimal grado11;
        private decimal grado12;
        private decimal capacita01;
        private decimal capacita02;
        private decimal capacita03;
        private decimal capacita04;
        private decimal capacita05;
        private decimal capacita06;
        private decimal capacita07;
        private decimal capacita08;
        private decimal capacita09;
        private decimal capacita10;
        private decimal capacita11;
        private decimal capacita12;
        /// <summary>
        /// The Contrassegno fields are strings that start null. No length limit is declared for
        /// them, unlike Utfproduzione.Contrassegno, which carries LunghezzaMax(1).
        /// </summary>
        private string contrassegno01;
        private string contrassegno02;
        private string contrassegno03;
        private string contrassegno04;
        private string contrassegno05;
        private string contrassegno06;
        private string contrassegno07;
        private string contrassegno08;
        private string contrassegno09;
        private string contrassegno10;
        private string contrassegno11;
        private string contrassegno12;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
                
        /// <summary>
        /// The one required value: the indexer flags it when null or empty, and it carries no
        /// length attribute.
        /// </summary>
        public string Codice 
        {
            get => codice;
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        /// <summary>
        /// In the Grado run, OrdineClasse is the suffix minus one, so Grado01 is 0 and Grado12 is
        /// 11.
        /// </summary>
        [Libreria.OrdineClasse(Valore = 0)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Grado01
        {
            get => grado01;
            set
            {
                grado01 = value;
                // The name string must match the property exactly, or bound views stop refreshing;
                // notification fires even when the value is unchanged, in every slot setter below.
                OnPropertyChanged("Grado01");
            }
        }

        [Libreria.OrdineClasse(Valore = 1)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Grado02
        {
            get => grado02;
            set
            {
                grado02 = value;
                OnPropertyChanged("Grado02");
            }
        }

        [Libreria.OrdineClasse(Valore = 2)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Grado03
        {
            get => grado03;
            set
            {
                grado03 = value;
                OnPropertyChanged("Grado03");
            }
        }

        [Libreria.OrdineClasse(Valore = 3)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Grado04
        {
            get => grado04;
            set
            {
                grado04 = value;
                OnPropertyChanged("Grado04");
            }
        }

        /// <summary>
        /// Suffix 05 gives OrdineClasse 5 − 1 = 4.
        /// </summary>
        [Libreria.OrdineClasse(Valore = 4)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Grado05
        {
            get => grado05;
            set
            {
                grado05 = value;
                OnPropertyChanged("Grado05");
            }
        }

        [Libreria.OrdineClasse(Valore = 5)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Grado06
        {
            get => grado06;
            set
            {
                grado06 = value;
                OnPropertyChanged("Grado06");
            }
        }

        [Libreria.OrdineClasse(Valore = 6)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Grado07
        {
            get => grado07;
            set
            {
                grado07 = value;
                OnPropertyChanged("Grado07");
            }
        }

        [Libreria.OrdineClasse(Valore = 7)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Grado08
        {
            get => grado08;
            set
            {
                grado08 = value;
                OnPropertyChanged("Grado08");
            }
        }

        /// <summary>
        /// Suffix 09 gives 9 − 1 = 8.
        /// </summary>
        [Libreria.OrdineClasse(Valore = 8)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Grado09
        {
            get => grado09;
            set
            {
                grado09 = value;
                OnPropertyChanged("Grado09");
            }
        }

        [Libreria.OrdineClasse(Valore = 9)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Grado10
        {
            get => grado10;
            set
            {
                grado10 = value;
                OnPropertyChanged("Grado10");
            }
        }

        [Libreria.OrdineClasse(Valore = 10)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Grado11
        {
            get => grado11;
            set
            {
                grado11 = value;
                OnPropertyChanged("Grado11");
            }
        }

        /// <summary>
        /// Ends the Grado run at 11, and Capacita01 picks up at 12.
        /// </summary>
        [Libreria.OrdineClasse(Valore = 11)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Grado12
        {
            get => grado12;
            set
            {
                grado12 = value;
                OnPropertyChanged("Grado12");
            }
        }

        /// <summary>
        /// Capacita numbering continues from the Grado run: OrdineClasse is 11 plus the suffix, so
        /// Capacita01 gets 12 and Capacita12 gets 23. The values now form one unbroken run from 0
        /// to 35, so adding a slot in the middle shifts every later value if that run is to stay
        /// unbroken.
        /// </summary>
        [Libreria.OrdineClasse(Valore = 12)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Capacita01
        {
            get => capacita01;
            set
            {
                capacita01 = value;
                OnPropertyChanged("Capacita01");
            }
        }

        [Libreria.OrdineClasse(Valore = 13)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Capacita02
        {
            get => capacita02;
            set
            {
                capacita02 = value;
                OnPropertyChanged("Capacita02");
            }
        }

        [Libreria.OrdineClasse(Valore = 14)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Capacita03
        {
            get => capacita03;
            set
            {
                capacita03 = value;
                OnPropertyChanged("Capacita03");
            }
        }

        [Libreria.OrdineClasse(Valore = 15)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Capacita04
        {
            get => capacita04;
            set
            {
                capacita04 = value;
                OnPropertyChanged("Capacita04");
            }
        }

        /// <summary>
        /// Suffix 05 gives 11 + 5 = 16.
        /// </summary>
        [Libreria.OrdineClasse(Valore = 16)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Capacita05
        {
            get => capacita05;
            set
            {
                capacita05 = value;
                OnPropertyChanged("Capacita05");
            }
        }

        [Libreria.OrdineClasse(Valore = 17)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Capacita06
        {
            get => capacita06;
            set
            {
                capacita06 = value;
                OnPropertyChanged("Capacita06");
            }
        }

        [Libreria.OrdineClasse(Valore = 18)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Capacita07
        {
            get => capacita07;
            set
            {
                capacita07 = value;
                OnPropertyChanged("Capacita07");
            }
        }

        [Libreria.OrdineClasse(Valore = 19)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Capacita08
        {
            get => capacita08;
            set
            {
                capacita08 = value;
                OnPropertyChanged("Capacita08");
            }
        }

        /// <summary>
        /// Suffix 09 gives 11 + 9 = 20.
        /// </summary>
        [Libreria.OrdineClasse(Valore = 20)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Capacita09
        {
            get => capacita09;
            set
            {
                capacita09 = value;
                OnPropertyChanged("Capacita09");
            }
        }

        [Libreria.OrdineClasse(Valore = 21)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Capacita10
        {
            get => capacita10;
            set
            {
                capacita10 = value;
                OnPropertyChanged("Capacita10");
            }
        }

        [Libreria.OrdineClasse(Valore = 22)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Capacita11
        {
            get => capacita11;
            set
            {
                capacita11 = value;
                OnPropertyChanged("Capacita11");
            }
        }

        /// <summary>
        /// Ends the Capacita run at 23, and Contrassegno01 continues at 24.
        /// </summary>
        [Libreria.OrdineClasse(Valore = 23)]
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Capacita12
        {
            get => capacita12;
            set
            {
                capacita12 = value;
                OnPropertyChanged("Capacita12");
            }
        }

        /// <summary>
        /// Contrassegno numbering starts at 24: OrdineClasse is 23 plus the suffix, so
        /// Contrassegno01 is 24 and Contrassegno12 is 35. These slots carry only OrdineClasse, with
        /// no digit or length attributes.
        /// </summary>
        [Libreria.OrdineClasse(Valore = 24)]
        public string Contrassegno01
        {
            get => contrassegno01;
            set
            {
                // Stored as given, with no trimming and no null-to-empty conversion, and the
                // indexer never looks at it.
                contrassegno01 = value;
                OnPropertyChanged("Contrassegno01");
            }
        }

        [Libreria.OrdineClasse(Valore = 25)]
        public string Contrassegno02
        {
            get => contrassegno02;
            set
            {
                contrassegno02 = value;
                OnPropertyChanged("Contrassegno02");
            }
        }

        [Libreria.OrdineClasse(Valore = 26)]
        public string Contrassegno03
        {
            get => contrassegno03;
            set
            {
                contrassegno03 = value;
                OnPropertyChanged("Contrassegno03");
            }
        }

        [Libreria.OrdineClasse(Valore = 27)]
        public string Contrassegno04
        {
            get => contrassegno04;
            set
            {
                contrassegno04 = value;
                OnPropertyChanged("Contrassegno04");
            }
        }

        /// <summary>
        /// Suffix 05 gives 23 + 5 = 28.
        /// </summary>
        [Libreria.OrdineClasse(Valore = 28)]
        public string Contrassegno05
        {
            get => contrassegno05;
            set
            {
                contrassegno05 = value;
                OnPropertyChanged("Contrassegno05");
            }
        }

        [Libreria.OrdineClasse(Valore = 29)]
        public string Contrassegno06
        {
            get => contrassegno06;
            set
            {
                contrassegno06 = value;
                OnPropertyChanged("Contrassegno06");
            }
        }

        [Libreria.OrdineClasse(Valore = 30)]
        public string Contrassegno07
        {
            get => contrassegno07;
            set
            {
                contrassegno07 = value;
                OnPropertyChanged("Contrassegno07");
            }
        }

        [Libreria.OrdineClasse(Valore = 31)]
        public string Contrassegno08
        {
            get => contrassegno08;
            set
            {
                contrassegno08 = value;
                OnPropertyChanged("Contrassegno08");
            }
        }

        /// <summary>
        /// Suffix 09 gives 23 + 9 = 32.
        /// </summary>
        [Libreria.OrdineClasse(Valore = 32)]
        public string Contrassegno09
        {
            get => contrassegno09;
            set
            {
                contrassegno09 = value;
                OnPropertyChanged("Contrassegno09");
            }
        }

        [Libreria.OrdineClasse(Valore = 33)]
        public string Contrassegno10
        {
            get => contrassegno10;
            set
            {
                contrassegno10 = value;
                OnPropertyChanged("Contrassegno10");
            }
        }

        [Libreria.OrdineClasse(Valore = 34)]
        public string Contrassegno11
        {
            get => contrassegno11;
            set
            {
                contrassegno11 = value;
                OnPropertyChanged("Contrassegno11");
            }
        }

        /// <summary>
        /// Last slot of the run, at 35; thirty-six properties carry OrdineClasse in all, while Id
        /// and Codice carry none.
        /// </summary>
        [Libreria.OrdineClasse(Valore = 35)]
        public string Contrassegno12
        {
            get => contrassegno12;
            set
            {
                contrassegno12 = value;
                OnPropertyChanged("Contrassegno12");
            }
        }

        /// <summary>
        /// Always null, so no object-level message is reported.
        /// </summary>
        public string Error { get => null; }

        /// <summary>
        /// IsValid is reset to true and cleared only when Codice is null or empty, whatever column
        /// was asked for, and the message goes back only for "Codice". Example: with Codice empty,
        /// asking for "Grado03" returns null yet leaves IsValid false. None of the thirty-six slots
        /// can fail validation.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Obbligo inserimento di tutti i campi obbligatori
                IsValid = true;
                string msgcampoobbligatorio = "Campo obbligatorio";
                string mesaggio = null;
                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice") mesaggio = msgcampoobbligatorio;
                }
                return mesaggio;
            }

        }
    }
}
