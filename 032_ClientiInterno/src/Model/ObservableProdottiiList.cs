/*
 * Collection of Prodotti that describes its selected items as one comma-separated line.
 */
using System.Collections.ObjectModel;
using System.Text;

namespace ClientiInterno.Model
{ 
    public class ObservableProdottiiList : ObservableCollection<Prodotti>
    {
        public ObservableProdottiiList() : base() { }

        /// <summary>
        /// Appends the Descrizione of each item with IsSelected set, followed by a comma, then
        /// trims trailing commas. With A and C selected the result is "A,C"; with none selected it
        /// is an empty string.
        /// </summary>
        public override string ToString()
        {
            StringBuilder sb = new StringBuilder();

            foreach (Prodotti p in Items)
            {
                if (p.IsSelected)
                {
                    sb.Append(p.Descrizione);
                    sb.Append(',');
                }
            }

            return sb.ToString().TrimEnd(',');
        }
    }
}
