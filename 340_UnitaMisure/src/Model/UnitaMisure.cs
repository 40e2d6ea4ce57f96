/*
 * Holds one unit-of-measure record whose setters store the value and then raise OnPropertyChanged
 * with the property name, so bound controls refresh. Validation runs through the IDataErrorInfo
 * indexer: each time a column is queried it re-checks all four required fields and records the
 * result in the inherited IsValid flag, but returns a message only for the queried column. The
 * view model reads IsValid to decide whether saving is allowed.
 */
using System.ComponentModel;

namespace UnitaMisure.Model
{
    public class UnitaMisure : Libreria.ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// An Id of 0 is read by the view model as a record not yet saved, which disables deletion.
        /// </summary>
        private int id;
        private string codice;
        private string descrizione;
        private string tipomisura;
        /// <summary>
        /// Zero fails validation; the edit page and its combo keep it between 1 and 3.
        /// </summary>
        private int numeromisure;
        private string descrizionemisura01;
        private string descrizionemisura02;
        private string descrizionemisura03;
        /// <summary>
        /// The view model blocks saving when this is set and another record with a different Id
        /// also has it set.
        /// </summary>
        private bool swdefault;
        private bool? swrichiestanumeroetichette;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        [Libreria.LunghezzaMax(10)]
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        [Libreria.LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        [Libreria.LunghezzaMax(10)]
        public string TipoMisura
        {
            get { return tipomisura; }
            set
            {
                tipomisura = value;
                OnPropertyChanged("TipoMisura");
            }
        }



        [Libreria.CifreIntere(1)]
        public int NumeroMisure
        {
            get { return numeromisure; }
            set
            {
                numeromisure = value;
                OnPropertyChanged("NumeroMisure");
            }
        }

        [Libreria.LunghezzaMax(30)]
        public string DescrizioneMisura01
        {
            get { return descrizionemisura01; }
            set
            {
                descrizionemisura01 = value;
                OnPropertyChanged("DescrizioneMisura01");
            }
        }

        [Libreria.LunghezzaMax(30)]
        public string DescrizioneMisura02
        {
            get { return descrizionemisura02; }
            set
            {
                descrizionemisura02 = value;
                OnPropertyChanged("DescrizioneMisura02");
            }
        }

        [Libreria.LunghezzaMax(30)]
        public string DescrizioneMisura03
        {
            get { return descrizionemisura03; }
            set
            {
                descrizionemisura03 = value;
                OnPropertyChanged("DescrizioneMisura03");
            }
        }

        public bool swDefault
        {
            get { return swdefault; }
            set
            {
                swdefault = value;
                OnPropertyChanged("swDefault");
            }
        }

        public bool? swRichiestaNumeroEtichette
        {
            get { return swrichiestanumeroetichette; }
            set
            {
                swrichiestanumeroetichette = value;
                OnPropertyChanged("swRichiestaNumeroEtichette");
            }
        }

        /// <summary>
        /// Assigning through the property rather than the field also raises a change notification
        /// for swDefault.
        /// </summary>
        public UnitaMisure():base()
        {
            this.swDefault = false;
        }

        /// <summary>
        /// Always null, so no record-level error is reported; all messages come from the per-column
        /// indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Because every call re-evaluates all required fields, IsValid describes the whole record
        /// whichever column asked: with Codice empty and a query for "Descrizione" on a filled
        /// description, IsValid becomes false but the result is null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset first so a record that was invalid becomes valid again once every field is
                // filled.
                IsValid = true;
                const string messaggio = "Campo obbligatorio";
                string messaggioErrore = null;
                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice") messaggioErrore = messaggio;
                }

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") messaggioErrore = messaggio;
                }

                if (string.IsNullOrEmpty(TipoMisura))
                {
                    IsValid = false;
                    if (columnName == "TipoMisura") messaggioErrore = messaggio;
                }

                // A new record starts at 0, so it stays invalid until a number of measures is
                // chosen.
                if (NumeroMisure == 0)
                {
                    IsValid = false;
                    if (columnName == "NumeroMisure") messaggioErrore = messaggio;
                }


                return messaggioErrore;
            }
        }

    }
}
