/*
 * Bindable product row: each setter stores its value and then calls OnPropertyChanged from
 * ZENRELORModel with the property name. IsSelected is what ObservableProdottiiList.ToString reads
 * to pick descriptions, and IdGruppoMerce refers to a goods group by its id.
 */
using Libreria;

namespace ClientiInterno.Model
{
    public class Prodotti : ZENRELORModel
    {
        private int id;
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }

        private string codice;
        public string Codice { get => codice; set { codice = value; OnPropertyChanged("Codice"); } }

        private string descrizione;
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }

        private int idgruppomerce;
        public int IdGruppoMerce { get => idgruppomerce; set { idgruppomerce = value; OnPropertyChanged("IdGruppoMerce"); } }

        private bool isselected;
        public bool IsSelected { get => isselected; set { isselected = value; OnPropertyChanged("IsSelected"); } }
    }
}
