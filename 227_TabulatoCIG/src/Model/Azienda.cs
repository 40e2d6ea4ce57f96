using System.Collections.ObjectModel;

namespace TabulatoCIG.Model
{
    /// <summary>
    /// Company entry carrying bridator activities so selecting a company can default the activity.
    /// </summary>
    public class Azienda : Libreria.GestioneTabelle.Tabelle
    {
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> Attivita { get; set; }
    }
}
