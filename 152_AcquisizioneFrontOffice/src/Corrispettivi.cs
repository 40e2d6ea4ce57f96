/*
 * Record of an amount per activity, sezionale, date and VAT code, bindable in WPF through
 * OnPropertyChanged. Through IDataErrorInfo, a binding asks the indexer for an error on one field.
 * The indexer re-checks all four required fields on every call and sets the inherited IsValid flag
 * for the whole record, but returns a message only for the field requested.
 */
using System;
using System.ComponentModel;
using Libreria;

namespace AcquisizioneFrontOffice
{
    namespace Model
    {
        public class Corrispettivi : ZENRELORModel, IDataErrorInfo
        {
            int id;

            /// <summary>
            /// Id is not among the fields the indexer checks.
            /// </summary>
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
            int idattivita;
            public int IdAttivita
            {
                get
                {
                    return idattivita;
                }
                set
                {
                    idattivita = value;
                    OnPropertyChanged("IdAttivita");
                }
            }
            int sezionale;
            /// <summary>
            /// CifreIntere(2) is attribute metadata, and the indexer below does not apply it. The
            /// indexer rejects only 0.
            /// </summary>
            [CifreIntere(2)]
            public int Sezionale
            {
                get
                {
                    return sezionale;
                }
                set
                {
                    sezionale = value;
                    OnPropertyChanged("Sezionale");
                }
            }
            DateTime datacorrispettivi;

            public DateTime DataCorrispettivi
            {
                get
                {
                    return datacorrispettivi;
                }
                set
                {
                    datacorrispettivi = value;
                    OnPropertyChanged("DataCorrispettivi");
                }
            }
            string codiceiva;
            [LunghezzaMax(10)]
            public string CodiceIva
            {
                get
                {
                    return codiceiva;
                }
                set
                {
                    codiceiva = value;
                    OnPropertyChanged("CodiceIva");
                }
            }
            decimal? importocorrispettivo;
            /// <summary>
            /// The indexer does not check ImportoCorrispettivo, so null is accepted.
            /// </summary>
            [CifreIntere(8)]
            [CifreDecimali(2)]
            public decimal? ImportoCorrispettivo
            {
                get
                {
                    return importocorrispettivo;
                }
                set
                {
                    importocorrispettivo = value;
                    OnPropertyChanged("ImportoCorrispettivo");
                }
            }
            /// <summary>
            /// Always null, so no record-level error is ever reported and only the per-field
            /// indexer produces messages.
            /// </summary>
            public string Error
            {
                get
                {
                    return null;
                }
            }

            public string this[string columnName]
            {
                get
                {
                    // Reset first, so a record corrected since the last call becomes valid again.
                    // Example: with IdAttivita 0 and CodiceIva "22", asking for "CodiceIva"
                    // returns null yet leaves IsValid false.
                    IsValid = true;
                    string messaggio = "Campo obbligatorio";
                    string ret = null;

                    if (IdAttivita == 0)
                    {
                        IsValid = false;
                        if (columnName == "IdAttivita")
                            ret = messaggio;
                    }
                    if (Sezionale == 0)
                    {
                        IsValid = false;
                        if (columnName == "Sezionale")
                            ret = messaggio;
                    }
                    // An unset DateTime reads MinValue, so a record whose date was never assigned
                    // fails this check.
                    if (DataCorrispettivi == DateTime.MinValue)
                    {
                        IsValid = false;
                        if (columnName == "DataCorrispettivi")
                            ret = messaggio;
                    }
                    // Null and "" fail, but whitespace such as " " passes, because IsNullOrEmpty
                    // does not trim.
                    if (String.IsNullOrEmpty(CodiceIva))
                    {
                        IsValid = false;
                        if (columnName == "CodiceIva")
                            ret = messaggio;
                    }
                    return ret;
                }
            }

        }
    }
}
