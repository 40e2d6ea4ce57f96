/*
 * Collection of Reparti whose ToString joins the descriptions of the selected entries with commas.
 * For example, A and C selected with B unselected gives "A,C", and none selected gives an empty
 * string.
 */
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;

namespace Servizi.Model
{
    public class ObservableRepartiList : ObservableCollection<Reparti>
    {
        public ObservableRepartiList() : base() { }

        public override string ToString()
        {
            StringBuilder st = new StringBuilder();
            foreach(Reparti reparto in Items)
            {
                if (reparto.IsSelected)
                {
                    st.Append(reparto.Descrizione);
                    st.Append(',');
                }
            }

            return st.ToString().TrimEnd(',');
        }
        
    }
}
