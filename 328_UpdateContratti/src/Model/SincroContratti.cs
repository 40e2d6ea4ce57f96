namespace UpdateContratti.Model
{
    using Libreria;
    /// <summary>
    /// Maps a CodiceZENRELOR to a CodiceCliente. Nothing here stops the same code from appearing in more
    /// than one row.
    /// </summary>
    public class SincroContratti : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set
            {
                // Changing Id raises a notification like any other field. No check keeps it
                // unique.
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        private int codicednr;

        public int CodiceZENRELOR
        {
            get { return codicednr; }
            set
            {
                codicednr = value;
                OnPropertyChanged(nameof(CodiceZENRELOR));
            }
        }

        private int codicecliente;

        public int CodiceCliente
        {
            get { return codicecliente; }
            set
            {
                codicecliente = value;
                OnPropertyChanged(nameof(CodiceCliente));
            }
        }
    }
}
