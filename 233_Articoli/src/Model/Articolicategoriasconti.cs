using Libreria;
namespace Articoli.Model
{
    /// <summary>
    /// Discount category of an item for one destination; the pair category and destination is
    /// unique within the item.
    /// </summary>
    public class Articolicategoriasconti : ZENRELORModel
    {
        private int id;
        private int idarticolo;
        private int? idcategoriascontoprodotto;
        private string destinazione;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public int IdArticolo
        {
            get { return idarticolo; }
            set { idarticolo = value; OnPropertyChanged("IdArticolo"); }
        }

        public int? IdCategoriaScontoProdotto
        {
            get { return idcategoriascontoprodotto; }
            set { idcategoriascontoprodotto = value; OnPropertyChanged("IdCategoriaScontoProdotto"); }
        }

        public string Destinazione
        {
            get { return destinazione; }
            set { destinazione = value; OnPropertyChanged("Destinazione"); }
        }
    }
}
