using System.Collections.ObjectModel;

namespace Disponibilita.Model
{
    /// <summary>
    /// A property with bridator list of closure periods.
    /// </summary>
    public class StrutturaRicettiva
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public ObservableCollection<Strutturericettivechiusure> ListaChiusure { get; set; }
    }
}
