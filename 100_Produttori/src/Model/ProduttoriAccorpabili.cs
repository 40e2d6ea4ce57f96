/*
 * Producer copy with a Selezionato check flag, used as a row in the merge selection list; the
 * constructor copies every property from an existing producer.
 */
namespace Produttori.Model
{
    public class ProduttoriAccorpabili : Produttori
    {
        private bool selezionato;
        public bool Selezionato { get { return selezionato; } set { selezionato = value; OnPropertyChanged("Selezionato"); } }

        public ProduttoriAccorpabili (Produttori elemento)
        {
            Libreria.GestioneDB.CopiaProprieta(elemento, this);
            Selezionato = false;
        }

    }
}
