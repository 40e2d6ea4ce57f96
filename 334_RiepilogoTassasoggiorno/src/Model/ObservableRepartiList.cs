/*
 * Observable collection of departments whose ToString joins the Descrizione of each selected item
 * with commas, in collection order.
 */
using System.Collections.ObjectModel;
using System.Text;

namespace RiepilogoTassasoggiorno.Model
{
    public class ObservableRepartiList : ObservableCollection<Reparti>
    {
        public ObservableRepartiList()
        {
        }

        public override string ToString()
        {
            StringBuilder sb = new StringBuilder();

            foreach (Reparti item in Items)
            {
                if (item.IsSelected)
                {
                    sb.Append(item.Descrizione);
                    sb.Append(',');
                }
            }

            // Selected "Bar" and "Sala" build "Bar,Sala," and TrimEnd leaves "Bar,Sala"; with
            // nothing selected the result is empty.
            return sb.ToString().TrimEnd(',');
        }
    }
}
