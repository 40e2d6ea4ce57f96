/*
 * Holds one amount line that links a parent record (IdCeeBilancio) to a taxonomy item
 * (IdTassonomia), with current and previous amounts, notes, a visibility value for the view and a
 * child list. Every setter stores its value and calls OnPropertyChanged with the property's name.
 * The IDataErrorInfo indexer requires only the two link ids to be non-zero. Amounts, notes and the
 * list are never checked.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;

namespace BilancioCEE.Model
{
    public class Ceebilanciovalori : ZENRELORModel, IDataErrorInfo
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
        /// The indexer treats zero as missing, so a new line must get its parent id before it
        /// validates.
        /// </summary>
        private int idceebilancio;
        public int IdCeeBilancio
        {
            get { return idceebilancio; }
            set
            {
                idceebilancio = value;
                OnPropertyChanged(nameof(IdCeeBilancio));
            }
        }

        private int idtassonomia;
        public int IdTassonomia
        {
            get { return idtassonomia; }
            set
            {
                idtassonomia = value;
                OnPropertyChanged(nameof(IdTassonomia));
            }
        }

        /// <summary>
        /// The amount is nullable, so an empty amount stays distinct from 0, and the indexer
        /// accepts both.
        /// </summary>
        private int? importo;
        public int? Importo
        {
            get { return importo; }
            set
            {
                importo = value;
                OnPropertyChanged(nameof(Importo));
            }
        }

        private string annotazioni;
        /// <summary>
        /// The setter does no length check, so longer text is stored as given.
        /// </summary>
        [LunghezzaMax(2000)]
        public string Annotazioni
        {
            get { return annotazioni; }
            set
            {
                annotazioni = value;
                OnPropertyChanged(nameof(Annotazioni));
            }
        }


        /// <summary>
        /// Returning null means there is no object-level error message.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is recomputed from both ids on every call. For example, a query for
                // "Importo" with IdTassonomia 0 returns null but still sets IsValid to false.
                IsValid = true;
                string MESSAGE = "Campo obbligatorio";
                string ret = null;

                if (IdCeeBilancio == 0)
                {
                    IsValid = false;
                    if (columnName == "IdCeeBilancio") ret = MESSAGE;
                }
                if (IdTassonomia == 0)
                {
                    IsValid = false;
                    if (columnName == "IdTassonomia") ret = MESSAGE;
                }
                return ret;
            }
        }

        /// <summary>
        /// The previous-year amount has the same int range and can be null on bridator own.
        /// </summary>
        private int? importoprecedente;
        public int? ImportoPrecedente
        {
            get { return importoprecedente; }
            set
            {
                importoprecedente = value;
                OnPropertyChanged(nameof(ImportoPrecedente));
            }
        }

        /// <summary>
        /// This WPF Visibility value is kept on the model so a view can show or hide an element per
        /// row. Until it is assigned it holds the enum default, Visibility.Visible.
        /// </summary>
        private Visibility swvalorecalcolato;
        public Visibility swValoreCalcolato
        {
            get { return swvalorecalcolato; }
            set
            {
                swvalorecalcolato = value;
                OnPropertyChanged(nameof(swValoreCalcolato));
            }
        }

        /// <summary>
        /// Replacing the list raises a change notification, but edits made inside the list do not
        /// go through this setter.
        /// </summary>
        ObservableCollection<Ceebilancioconti> listaconti;
        public ObservableCollection<Ceebilancioconti> ListaConti
        {
            get { return listaconti; }
            set
            {
                listaconti = value;
                OnPropertyChanged(nameof(ListaConti));
            }
        }
    }
}
