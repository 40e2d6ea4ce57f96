using Libreria.ModelMSSql;
using System.Collections.ObjectModel;
using Dmag.Model;

namespace Dmag.DataAccess
{
    public partial class DmagProvider
    {
        /// <summary>
        /// Observable collection, so bound WPF views see added and removed companies.
        /// </summary>
        private ObservableCollection<Aziende> LAziende;
    }
}
