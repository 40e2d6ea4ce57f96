/*
 * An observable list of technicians whose ToString joins, with commas and in list order, the
 * Descrizione of each technician whose IsSelected is true.
 */
using System;
using System.Linq;
using System.Text;

namespace Agenda.Model
{
    public class ObservableTecnicoList : System.Collections.ObjectModel.ObservableCollection<Tecnico>
    {
        public ObservableTecnicoList() : base()
        {
        }

        public override string ToString()
        {
            StringBuilder sb = new StringBuilder();

            foreach (Tecnico val in this.Items)
            {
                if (val.IsSelected)
                {
                    sb.Append(val.Descrizione);
                    sb.Append(',');
                }
            }
            // The trailing comma is trimmed: with A and C selected the result is "A,C", and with
            // none selected it is an empty string.
            return sb.ToString().TrimEnd(',');
        }
    }
}
