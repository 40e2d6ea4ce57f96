using System.Collections.ObjectModel;

namespace Stampamovimenti.Model
{
    /// <summary>
    /// The deposits offered for the print, each with its selection flag (IsSelected); with none
    /// selected every deposit is printed.
    /// </summary>
    public class ObservableDepositiiList : ObservableCollection<LibreriaMagazzino.Model.Deposito>
    {
    }

    /// <summary>
    /// The warehouse document types offered for the print, each with its selection flag
    /// (IsSelected); with none selected every document type is printed.
    /// </summary>
    public class ObservableDocmagiList : ObservableCollection<LibreriaMagazzino.Model.Documentimagazzino>
    {
    }
}
