using System.Collections.ObjectModel;
using System.Text;

namespace Stampadocumenti.Model
{
    /// <summary>
    /// The warehouse document types offered for the print, each with its selection flag
    /// (IsSelected); its text form, which the check-box combo shows, lists the selected ones.
    /// </summary>
    public class ObservableDocmagiList : ObservableCollection<LibreriaMagazzino.Model.Documentimagazzino>
    {
        public override string ToString()
        {
            StringBuilder sb = new StringBuilder();
            foreach (LibreriaMagazzino.Model.Documentimagazzino item in this.Items)
            {
                if (item.IsSelected)
                {
                    sb.Append(item.Descrizione);
                    sb.Append(',');
                }
            }
            return sb.ToString().TrimEnd(',');
        }
    }
}
