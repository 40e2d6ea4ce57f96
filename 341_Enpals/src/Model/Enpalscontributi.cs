/*
 * Holds one contribution row: a year, a qualification code, its description, and three pairs of
 * employer and employee rates. Each setter raises a change notification under the property's
 * literal name. The IDataErrorInfo indexer treats zero or empty values as missing and reports the
 * result for one column at a time. The same indexer also recomputes IsValid for the whole row on
 * every call.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace Enpals.Model
{
    public class Enpalscontributi : ZENRELORModel, IDataErrorInfo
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
        private int anno;
        public int Anno
        {
            get { return anno; }
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }
        string qualifica;
        /// <summary>
        /// Qualification codes are at most two characters; the provider looks each code up in table
        /// 26 to get bridator description.
        /// </summary>
        [LunghezzaMax(2)]
        public string Qualifica
        {
            get { return qualifica; }
            set
            {
                qualifica = value;
                OnPropertyChanged("Qualifica");
            }
        }
        /// <summary>
        /// Set by the provider from table 26 when the row is loaded. Changing Qualifica afterwards
        /// does not refresh it.
        /// </summary>
        string descrizionequalifica;
        public string DescrizioneQualifica
        {
            get { return descrizionequalifica; }
            set
            {
                descrizionequalifica = value;
                OnPropertyChanged("DescrizioneQualifica");
            }
        }
        /// <summary>
        /// The digit attributes on the rate properties are not checked by the indexer below, which
        /// only tests each rate for zero.
        /// </summary>
        decimal contributoazienda1;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal ContributoAzienda1
        {
            get { return contributoazienda1; }
            set
            {
                contributoazienda1 = value;
                OnPropertyChanged("ContributoAzienda1");
            }
        }
        decimal contributodipendente1;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal ContributoDipendente1
        {
            get { return contributodipendente1; }
            set
            {
                contributodipendente1 = value;
                OnPropertyChanged("ContributoDipendente1");
            }
        }
        decimal contributoazienda2;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal ContributoAzienda2
        {
            get { return contributoazienda2; }
            set
            {
                contributoazienda2 = value;
                OnPropertyChanged("ContributoAzienda2");
            }
        }
        decimal contributodipendente2;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal ContributoDipendente2
        {
            get { return contributodipendente2; }
            set
            {
                contributodipendente2 = value;
                OnPropertyChanged("ContributoDipendente2");
            }
        }
        decimal contributoazienda3;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal ContributoAzienda3
        {
            get { return contributoazienda3; }
            set
            {
                contributoazienda3 = value;
                OnPropertyChanged("ContributoAzienda3");
            }
        }
        decimal contributodipendente3;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal ContributoDipendente3
        {
            get { return contributodipendente3; }
            set
            {
                contributodipendente3 = value;
                OnPropertyChanged("ContributoDipendente3");
            }
        }
        /// <summary>
        /// Always null, so no object-level message exists and errors surface only through the
        /// per-column indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }
        /// <summary>
        /// Checks every field on each call, whatever columnName is. It returns the message only
        /// when the asked column is one of the failing fields. Column names are compared as literal
        /// strings, so renaming a property also needs the string changed here.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset first and any failing check clears it. After each call it
                // reflects the whole row, for example Anno 2024, Qualifica "01" and
                // ContributoAzienda3 0: this["Anno"] returns null, yet IsValid is false.
                IsValid = true;
                string errore = "Campo obbligatorio";
                string result = null;
                if (Id == 0)
                {
                    IsValid = false;
                    if (columnName == "Id")
                        result = errore;
                }
                if (Anno == 0)
                {
                    IsValid = false;
                    if (columnName == "Anno")
                        result = errore;
                }
                // An empty code fails the same as null, so a whitespace-only code passes this
                // check.
                if (String.IsNullOrEmpty(Qualifica))
                {
                    IsValid = false;
                    if (columnName == "Qualifica")
                        result = errore;
                }
                // A rate of exactly 0 counts as missing, so a zero rate can never be valid here,
                // while negative rates pass.
                if (ContributoAzienda1 == 0)
                {
                    IsValid = false;
                    if (columnName == "ContributoAzienda1")
                        result = errore;
                }
                if (ContributoDipendente1 == 0)
                {
                    IsValid = false;
                    if (columnName == "ContributoDipendente1")
                        result = errore;
                }
                if (ContributoAzienda2 == 0)
                {
                    IsValid = false;
                    if (columnName == "ContributoAzienda2")
                        result = errore;
                }
                if (ContributoDipendente2 == 0)
                {
                    IsValid = false;
                    if (columnName == "ContributoDipendente2")
                        result = errore;
                }
                if (ContributoAzienda3 == 0)
                {
                    IsValid = false;
                    if (columnName == "ContributoAzienda3")
                        result = errore;
                }
                if (ContributoDipendente3 == 0)
                {
                    IsValid = false;
                    if (columnName == "ContributoDipendente3")
                        result = errore;
                }

                // Null means the asked column passed, or that it is not one of the checked names.
                // An unknown column name therefore always returns null.
                return result;
            }
        }
    }
}
