/*
 * Union record bound to the edit form: each property setter stores its value and raises
 * OnPropertyChanged from the ZENRELORModel base. The IDataErrorInfo indexer reports the one
 * required-field error and sets the inherited IsValid flag. SindacatiVVM reads that flag to enable
 * saving, so validity is recomputed whenever a binding queries any column.
 */
using System.ComponentModel;

namespace Sindacati.Model
{
    public class Sindacati : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }

        private string descrizione;
        [Libreria.LunghezzaMax(30)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); }
        }

        private string iban;
        [Libreria.LunghezzaMax(27)]
        public string Iban
        {
            get { return iban; }
            set { iban = value; OnPropertyChanged(nameof(Iban)); }
        }

        private string indirizzo;
        [Libreria.LunghezzaMax(35)]
        public string Indirizzo
        {
            get { return indirizzo; }
            set { indirizzo = value; OnPropertyChanged(nameof(Indirizzo)); }
        }

        private string codicecomune;
        [Libreria.LunghezzaMax(4)]
        public string CodiceComune
        {
            get { return codicecomune; }
            set { codicecomune = value; OnPropertyChanged(nameof(CodiceComune)); }
        }

        private string codiceuniemens;
        [Libreria.LunghezzaMax(4)]
        public string CodiceUniemens
        {
            get { return codiceuniemens; }
            set { codiceuniemens = value; OnPropertyChanged(nameof(CodiceUniemens)); }
        }

        private string codiceuniemensrs;
        [Libreria.LunghezzaMax(6)]
        public string CodiceUniemensRS
        {
            get { return codiceuniemensrs; }
            set { codiceuniemensrs = value; OnPropertyChanged(nameof(CodiceUniemensRS)); }
        }

        /// <summary>
        /// Profiles of this union; SindacatiVVM.Cancella walks this collection to delete each
        /// profile before the union, so it needs to be set at that point.
        /// </summary>
        private System.Collections.ObjectModel.ObservableCollection<SindacatiProfili> profili;
        [Libreria.LunghezzaMax(4)]
        public System.Collections.ObjectModel.ObservableCollection<SindacatiProfili> Profili
        {
            get { return profili; }
            set { profili = value; OnPropertyChanged(nameof(Profili)); }
        }

        /// <summary>
        /// No object-level error; every message comes from the indexer.
        /// </summary>
        public string Error => null;
        public string this[string columnName]
        {
            get
            {
                // Reset on each call, so IsValid reflects only the current check and never an
                // earlier one.
                IsValid = true;

                string error_empty_col_name = "Campo obbligatorio";
                string error_msg = null;

                // The check runs for whatever column is asked: with Descrizione empty, a query for
                // "Iban" returns null but still leaves IsValid false, so saving stays disabled
                // while only the Descrizione box shows the message.
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;

                    if (columnName == nameof(Descrizione))
                        error_msg = error_empty_col_name;
                }

                return error_msg;
            }
        }
    }
}
