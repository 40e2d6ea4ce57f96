/*
 * Stores one saved row of tabulation headings, keyed by Codice, which TabulatoVVM reads and writes
 * through TabellaParametri under the table name TABAZI or TABDIP. Campo01 to Campo14 mirror the
 * headings on Tabulato and are copied to and from it by reflection on their names. Validation
 * through IDataErrorInfo checks only Codice, and each indexer lookup also recomputes IsValid as a
 * side effect.
 */
using Libreria;

namespace Tabulato.Model
{
    public class ValoriTabulato : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private int id;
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
        /// Compared with InfoGlobali.LicenzaUso when the row is picked out of the table, so which
        /// stored row is used depends on the current licence.
        /// </summary>
        private string codice;
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        private string campo01;
        /// <summary>
        /// OrdineClasse Valore runs from 0 on Campo01 to 13 on Campo14, always one less than the
        /// number in the property name.
        /// </summary>
        [OrdineClasse(Valore = 0)]
        public string Campo01
        {
            get { return campo01; }
            set
            {
                campo01 = value;
                OnPropertyChanged("Campo01");
            }
        }

        private string campo02;
        [OrdineClasse(Valore = 1)]
        public string Campo02
        {
            get { return campo02; }
            set
            {
                campo02 = value;
                OnPropertyChanged("Campo02");
            }
        }

        private string campo03;
        [OrdineClasse(Valore = 2)]
        public string Campo03
        {
            get { return campo03; }
            set
            {
                campo03 = value;
                OnPropertyChanged("Campo03");
            }
        }

        private string campo04;
        [OrdineClasse(Valore = 3)]
        public string Campo04
        {
            get { return campo04; }
            set
            {
                campo04 = value;
                OnPropertyChanged("Campo04");
            }
        }

        private string campo05;
        [OrdineClasse(Valore = 4)]
        public string Campo05
        {
            get { return campo05; }
            set
            {
                campo05 = value;
                OnPropertyChanged("Campo05");
            }
        }

        private string campo06;
        [OrdineClasse(Valore = 5)]
        public string Campo06
        {
            get { return campo06; }
            set
            {
                campo06 = value;
                OnPropertyChanged("Campo06");
            }
        }

        private string campo07;
        [OrdineClasse(Valore = 6)]
        public string Campo07
        {
            get { return campo07; }
            set
            {
                campo07 = value;
                OnPropertyChanged("Campo07");
            }
        }

        private string campo08;
        [OrdineClasse(Valore = 7)]
        public string Campo08
        {
            get { return campo08; }
            set
            {
                campo08 = value;
                OnPropertyChanged("Campo08");
            }
        }

        private string campo09;
        [OrdineClasse(Valore = 8)]
        public string Campo09
        {
            get { return campo09; }
            set
            {
                campo09 = value;
                OnPropertyChanged("Campo09");
            }
        }

        private string campo10;
        [OrdineClasse(Valore = 9)]
        public string Campo10
        {
            get { return campo10; }
            set
            {
                campo10 = value;
                OnPropertyChanged("Campo10");
            }
        }

        private string campo11;
        [OrdineClasse(Valore = 10)]
        public string Campo11
        {
            get { return campo11; }
            set
            {
                campo11 = value;
                OnPropertyChanged("Campo11");
            }
        }

        private string campo12;
        [OrdineClasse(Valore = 11)]
        public string Campo12
        {
            get { return campo12; }
            set
            {
                campo12 = value;
                OnPropertyChanged("Campo12");
            }
        }

        private string campo13;
        [OrdineClasse(Valore = 12)]
        public string Campo13
        {
            get { return campo13; }
            set
            {
                campo13 = value;
                OnPropertyChanged("Campo13");
            }
        }

        private string campo14;
        [OrdineClasse(Valore = 13)]
        public string Campo14
        {
            get { return campo14; }
            set
            {
                campo14 = value;
                OnPropertyChanged("Campo14");
            }
        }


        /// <summary>
        /// Always null: there is no object-level error, only the per-column message from the
        /// indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Checks only Codice, whatever column is asked for. For example, with Codice null, asking
        /// for "Campo01" returns null but sets IsValid to false, while asking for "Codice" returns
        /// "Campo obbligatorio". With Codice "A1", every lookup returns null and sets IsValid to
        /// true.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset on each call, so IsValid reflects the state of Codice at the latest lookup
                // rather than a total over all columns.
                IsValid = true;
                string message = "Campo obbligatorio";
                string result = null;
                // An empty string counts as missing, the same as null.
                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice")
                        result = message;
                }
                return result;
            }
        }
    }
}
