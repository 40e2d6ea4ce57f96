/*
 * Holds one record keyed by company (IdAzienda), year (Esercizio) and a type string, with an
 * optional profile id and two child collections, and reports missing required fields to WPF
 * binding through IDataErrorInfo. Each property setter stores its value and then calls
 * OnPropertyChanged with its own name, so bound views are notified on every assignment, even when
 * the value is unchanged. The indexer checks all required fields on every call and updates the
 * inherited IsValid flag. It returns a message only for the column it is asked about.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace BilancioCEE.Model
{
    public class Ceebilancio : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        /// <summary>
        /// IdAzienda is a short, and 0 counts as missing in the indexer, so a record whose company
        /// id is never set fails validation.
        /// </summary>
        private short idazienda;
        public short IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged(nameof(IdAzienda));
            }
        }

        private int esercizio;
        /// <summary>
        /// The setter does no range check of its own, so any int, including 0 or a five-digit
        /// number, is stored as given.
        /// </summary>
        [CifreIntere(4)]
        public int Esercizio
        {
            get { return esercizio; }
            set
            {
                esercizio = value;
                OnPropertyChanged(nameof(Esercizio));
            }
        }

        private string tipobilancio;
        [LunghezzaMax(10)]
        public string TipoBilancio
        {
            get { return tipobilancio; }
            set
            {
                tipobilancio = value;
                OnPropertyChanged(nameof(TipoBilancio));
            }
        }

        /// <summary>
        /// The profile id is nullable and the indexer never checks it, so null is accepted.
        /// </summary>
        private int? idprofiloni;
        public int? IdProfiloNi
        {
            get { return idprofiloni; }
            set
            {
                idprofiloni = value;
                OnPropertyChanged(nameof(IdProfiloNi));
            }
        }

        /// <summary>
        /// This is the IDataErrorInfo object-level error. Returning null means there is no
        /// whole-record message, only the per-property ones from the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset first so that it ends false if any of the three checks below
                // fails, whatever columnName is. For example, with IdAzienda 0, Esercizio 2024 and
                // TipoBilancio "A", a query for "Esercizio" returns null but still leaves IsValid
                // false.
                IsValid = true;
                string MESSAGE = "Campo obbligatorio";
                string ret = null;

                if (IdAzienda == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAzienda") ret = MESSAGE;
                }
                if (Esercizio == 0)
                {
                    IsValid = false;
                    if (columnName == "Esercizio") ret = MESSAGE;
                }
                // Both null and "" count as missing, while a string of spaces passes.
                if (string.IsNullOrEmpty(TipoBilancio))
                {
                    IsValid = false;
                    if (columnName == "TipoBilancio") ret = MESSAGE;
                }
                return ret;
            }
        }

        /// <summary>
        /// The child collections are not checked by the indexer and stay null until assigned.
        /// Replacing a collection raises a notification, but adding items to it does not go through
        /// this setter.
        /// </summary>
        ObservableCollection<Ceebilanciovalori> listavalori;
        public ObservableCollection<Ceebilanciovalori> ListaValori
        {
            get { return listavalori; }
            set
            {
                listavalori = value;
                OnPropertyChanged(nameof(ListaValori));
            }
        }

        ObservableCollection<Ceebilancioni> listaprospettini;
        public ObservableCollection<Ceebilancioni> ListaProspettiNI
        {
            get { return listaprospettini; }
            set
            {
                listaprospettini = value;
                OnPropertyChanged(nameof(ListaProspettiNI));
            }
        }
    }
}
