/*
 * Defines a selectable Puntiaddebito item and a collection of such items. Each item carries ids,
 * Tipo, Codice, Descrizione, a seat count, an icon path and an IsSelected flag, and each setter
 * stores its value and calls OnPropertyChanged. ObservablePuntiAddebitoList is an
 * ObservableCollection of these items whose ToString joins the descriptions of the selected ones,
 * so toggling IsSelected on its items changes the text it returns.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.Text;
namespace GestionePuntiAddebitoStatistiche.Model
{
    public class Puntiaddebito : ZENRELORModel
    {
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int IdRisorse
        {
            get => idrisorse;
            set
            {
                idrisorse = value;
                OnPropertyChanged("IdRisorse");
            }
        }
        public string Tipo
        {
            get => tipo;
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }
        public string Codice
        {
            get => codice;
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        /// <summary>
        /// Nullable, so null stays distinct from 0 here.
        /// </summary>
        public int? NumeroPosti
        {
            get => numeroposti;
            set
            {
                numeroposti = value;
                OnPropertyChanged("NumeroPosti");
            }
        }

        public string PercorsoIcona
        {
            get => percorsoicona;

            set
            {
                percorsoicona = value;
                OnPropertyChanged("PercorsoIcona");
            }
        }
        /// <summary>
        /// Changing this notifies only the item itself, not the collection, because
        /// ObservableCollection reports only additions, removals, moves and replacements.
        /// </summary>
        public bool IsSelected
        {
            get => isselected;
            set
            {
                isselected = value;
                OnPropertyChanged("IsSelected");
            }
        }

        int id;
        int idrisorse;
        /// <summary>
        /// A new instance starts with Tipo "T"; every other field starts at its type default.
        /// </summary>
        string tipo = "T";
        string codice;
        string descrizione;
        int? numeroposti;
        string percorsoicona;
        bool isselected;
    }

    public class ObservablePuntiAddebitoList : ObservableCollection<Puntiaddebito>
    {
        /// <summary>
        /// E.g. selected "Sala" and "Bar" give "Sala,Bar"; with nothing selected the result is an
        /// empty string, and a null description adds nothing but still adds bridator comma.
        /// </summary>
        public override string ToString()
        {
            StringBuilder sb = new StringBuilder();
            // Walks Items in collection order, so the text follows list order rather than the
            // order in which items were selected.
            foreach (Puntiaddebito s in Items)
            {
                if (s.IsSelected)
                {
                    sb.Append(s.Descrizione);
                    sb.Append(',');
                }
            }
            // TrimEnd strips every trailing comma, not just one. A selected "Sala" followed by a
            // selected item with null Descrizione builds "Sala,," and returns "Sala", and a last
            // description that itself ends in a comma loses that comma.
            return sb.ToString().TrimEnd(',');
        }
    }
}
