using System.Collections.ObjectModel;
using LibreriaMagazzino.Model;

namespace SituazioneMagazzino.DataAccess
{
    public class SituazioneMagazzinoProvider
    {
        /// <summary>
        /// The current company's warehouses, with the main-warehouse flag and the department names
        /// that the report reads, as LibreriaMagazzino reads them.
        /// </summary>
        public ObservableCollection<Deposito> GetDepositi()
        {
            return LibreriaMagazzino.DataAccess.ArchiviProvider.GetDepositi();
        }
    }
}
