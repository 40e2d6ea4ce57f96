/*
 * Bindable row for one split of a movement: each setter stores its field and raises
 * OnPropertyChanged with the property's name as a string. A renamed property must therefore have
 * its string changed too, or bound views stop updating.
 */
namespace CondominiMovimenti.Model
{
    /// <summary>
    /// One split of a movement (condominimovimentidettaglio), with the codes and owner shown in
    /// the list.
    /// </summary>
    public class Condominimovimentidettaglio : Libreria.ZENRELORModel
    {
        private int id;
        private int idmovimento;
        /// <summary>
        /// The table, stair, owner and quota ids are nullable, so a split can leave any of them
        /// unset; IdMovimento is not nullable and reads 0 until it is assigned.
        /// </summary>
        private int? idtabella;
        private int? idscala;
        private int? idcondomino;
        private int? idquotacondomino;
        private decimal importo;
        /// <summary>
        /// The text fields are kept apart from the ids, and nothing here keeps them in step when an
        /// id changes.
        /// </summary>
        private string tabella;
        private string scala;
        private string interno;
        private string proprietario;

        public int Id
        { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int IdMovimento
        { get { return idmovimento; } set { idmovimento = value; OnPropertyChanged("IdMovimento"); } }
        public int? IdTabella
        { get { return idtabella; } set { idtabella = value; OnPropertyChanged("IdTabella"); } }
        public int? IdScala
        { get { return idscala; } set { idscala = value; OnPropertyChanged("IdScala"); } }
        public int? IdCondomino
        { get { return idcondomino; } set { idcondomino = value; OnPropertyChanged("IdCondomino"); } }
        public int? IdQuotaCondomino
        { get { return idquotacondomino; } set { idquotacondomino = value; OnPropertyChanged("IdQuotaCondomino"); } }
        public decimal Importo
        { get { return importo; } set { importo = value; OnPropertyChanged("Importo"); } }
        public string Tabella
        { get { return tabella; } set { tabella = value; OnPropertyChanged("Tabella"); } }
        public string Scala
        { get { return scala; } set { scala = value; OnPropertyChanged("Scala"); } }
        public string Interno
        { get { return interno; } set { interno = value; OnPropertyChanged("Interno"); } }
        public string Proprietario
        { get { return proprietario; } set { proprietario = value; OnPropertyChanged("Proprietario"); } }
    }
}
