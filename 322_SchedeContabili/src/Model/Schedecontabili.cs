using System.Collections.ObjectModel;

namespace SchedeContabili.Model
{
    /// <summary>
    /// The account card of the screen: LibreriaContabilita's card with its balance-sheet links
    /// (ListaCEE, TipoRaccordo null or "B") and its notes links (ListaNI, TipoRaccordo "N").
    /// </summary>
    public class Schedecontabili : LibreriaContabilita.Model.Schedecontabili
    {
        private ObservableCollection<Raccorditassonomia> listacee = new ObservableCollection<Raccorditassonomia>();
        private ObservableCollection<Raccorditassonomia> listani = new ObservableCollection<Raccorditassonomia>();

        public ObservableCollection<Raccorditassonomia> ListaCEE
        {
            get { return listacee; }
            set
            {
                listacee = value;
                OnPropertyChanged(nameof(ListaCEE));
            }
        }

        public ObservableCollection<Raccorditassonomia> ListaNI
        {
            get { return listani; }
            set
            {
                listani = value;
                OnPropertyChanged(nameof(ListaNI));
            }
        }
    }
}
