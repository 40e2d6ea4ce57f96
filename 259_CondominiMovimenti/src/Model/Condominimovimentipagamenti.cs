/*
 * Bindable row for one payment of a movement; each setter raises OnPropertyChanged, as in the
 * other movement models.
 */
namespace CondominiMovimenti.Model
{
    /// <summary>
    /// One payment of a movement (condominimovimentipagamenti), with the description of its
    /// collection type.
    /// </summary>
    public class Condominimovimentipagamenti : Libreria.ZENRELORModel
    {
        private int id;
        /// <summary>
        /// Unlike the detail row's IdMovimento, this one is nullable and can hold null.
        /// </summary>
        private int? idmovimento;
        private int? idtipoincasso;
        private decimal importo;
        /// <summary>
        /// The TipoIncasso text is separate from IdTipoIncasso and is not updated when the id
        /// changes.
        /// </summary>
        private string tipoincasso;

        public int Id
        { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int? IdMovimento
        { get { return idmovimento; } set { idmovimento = value; OnPropertyChanged("IdMovimento"); } }
        public int? IdTipoIncasso
        { get { return idtipoincasso; } set { idtipoincasso = value; OnPropertyChanged("IdTipoIncasso"); } }
        public decimal Importo
        { get { return importo; } set { importo = value; OnPropertyChanged("Importo"); } }
        public string TipoIncasso
        { get { return tipoincasso; } set { tipoincasso = value; OnPropertyChanged("TipoIncasso"); } }
    }
}
