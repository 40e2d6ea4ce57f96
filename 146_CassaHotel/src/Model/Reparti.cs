/*
 * Defines a bindable department record and a collection that turns the selected departments into a
 * single text label. Each Reparti setter stores its field and raises a change notice through
 * OnPropertyChanged from ZENRELORModel. IsSelected is the flag the collection reads.
 * ObservableRepartiList.ToString walks the items and joins the descriptions of the selected ones
 * with commas.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;
namespace CassaHotel.Model
{
    public class Reparti : ZENRELORModel
    {
        private int id;
        private string descrizione;
        /// <summary>
        /// TipoProduzione is a non-nullable byte that defaults to 0. The codes below are nullable,
        /// so null and 0 stay distinct only for them.
        /// </summary>
        private byte tipoproduzione;
        private int? deposito;
        private int? sottoconto;
        private byte? colonnapaytv;
        private byte? sezionale;
        private int? idparent;
        /// <summary>
        /// Read by ObservableRepartiList.ToString. Changing it raises a notice on this item only,
        /// not on the list, so the joined label is rebuilt only when ToString is called again.
        /// </summary>
        private bool isselected;

        /// <summary>
        /// Costruttore Reparti 
        /// </summary>
        public Reparti() { }
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }
        public byte TipoProduzione
        {
            get => tipoproduzione;
            set
            {
                tipoproduzione = value;
                OnPropertyChanged(nameof(TipoProduzione));
            }
        }
        public int? Deposito
        {
            get => deposito;
            set
            {
                deposito = value;
                OnPropertyChanged(nameof(Deposito));
            }
        }
        public int? Sottoconto
        {
            get => sottoconto;
            set
            {
                sottoconto = value;
                OnPropertyChanged(nameof(Sottoconto));
            }
        }
        public byte? ColonnaPayTV
        {
            get => colonnapaytv;
            set
            {
                colonnapaytv = value;
                OnPropertyChanged(nameof(ColonnaPayTV));
            }
        }
        public byte? Sezionale
        {
            get => sezionale;
            set
            {
                sezionale = value;
                OnPropertyChanged(nameof(Sezionale));
            }
        }
        public int? IdParent
        {
            get => idparent;
            set
            {
                idparent = value;
                OnPropertyChanged(nameof(IdParent));
            }
        }
        public bool IsSelected
        {
            get => isselected;
            set
            {
                isselected = value;
                OnPropertyChanged(nameof(IsSelected));
            }
        }      
    }
    /// <summary>
    /// Classe per gestione descrizione dei reparti 
    /// </summary>
    public class ObservableRepartiList : ObservableCollection<Reparti>
    {
        public ObservableRepartiList()
        {
        }
        /// <summary>
        /// Override del metodo ToString per concatenare le descrizioni dei reparti selezionati
        /// </summary>
        public override string ToString()
        {
            var stringBuilder = new System.Text.StringBuilder();
            // Items are read in collection order, so the label follows insertion order, not the
            // order in which items were selected.
            foreach(Reparti itm in Items)
            {
                if (itm.IsSelected)
                {
                    // Example: items A selected, B not selected and C selected build "A,C," here,
                    // which becomes "A,C" after the trim.
                    stringBuilder.Append(itm.Descrizione);
                    stringBuilder.Append(',');
                }
            }
            // TrimEnd drops the comma after the last selected description. With nothing selected
            // the builder is empty, and the empty string is returned.
            return stringBuilder.ToString().TrimEnd(',');
        }
    }
}
