/*
 * Observable collection of goods groups whose ToString joins the Descrizione of each selected item
 * with commas, in collection order.
 */
using System.Collections.ObjectModel;
using System.Text;

namespace RiepilogoTassasoggiorno.Model
{
    public class ObservableGruppiMerceList : ObservableCollection<Gruppimerce>
    {
        public ObservableGruppiMerceList()
        {
        }

        public override string ToString()
        {
            StringBuilder sb = new StringBuilder();

            foreach (Gruppimerce item in Items)
            {
                if (item.IsSelected)
                {
                    sb.Append(item.Descrizione);
                    sb.Append(',');
                }
            }

            // Selected "Vini" and "Birre" give "Vini,Birre," trimmed to "Vini,Birre"; no selection
            // gives an empty string.
            return sb.ToString().TrimEnd(',');
        }
    }
}
