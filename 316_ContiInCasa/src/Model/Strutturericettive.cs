/*
 * Holds one accommodation property as a bindable record: its id, description, type, category,
 * company and activity keys, seat town and province, and a send code. Each setter stores the value
 * and then raises a change notice through the inherited OnPropertyChanged, so views bound to an
 * instance update at once. The view model loads a list of these and keeps one as the current
 * property filter.
 */
namespace ContiInCasa.Model
{
    /// <summary>
    /// One property of the hotel, used as the property filter and to give the report header bridator
    /// description.
    /// </summary>
    public class Strutturericettive : Libreria.ZENRELORModel
    {
        private int id;
        /// <summary>
        /// Every setter raises the notice even when the value is unchanged, and the name string
        /// passed must match the property name exactly, or bindings to that property will not
        /// refresh.
        /// </summary>
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }

        private string descrizione;
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }

        private string tipoesercizio;
        public string TipoEsercizio { get { return tipoesercizio; } set { tipoesercizio = value; OnPropertyChanged("TipoEsercizio"); } }

        private string categoria;
        public string Categoria { get { return categoria; } set { categoria = value; OnPropertyChanged("Categoria"); } }

        /// <summary>
        /// IdAzienda and IdAttivita can be null, while CodiceAzienda and CodiceAttivita are plain
        /// ints that default to 0; setting one of a pair does not touch the other.
        /// </summary>
        private short? idazienda;
        public short? IdAzienda { get { return idazienda; } set { idazienda = value; OnPropertyChanged("IdAzienda"); } }

        private int? idattivita;
        public int? IdAttivita { get { return idattivita; } set { idattivita = value; OnPropertyChanged("IdAttivita"); } }

        private string comunesede;
        public string ComuneSede { get { return comunesede; } set { comunesede = value; OnPropertyChanged("ComuneSede"); } }

        private int codiceazienda;
        public int CodiceAzienda { get { return codiceazienda; } set { codiceazienda = value; OnPropertyChanged("CodiceAzienda"); } }

        private int codiceattivita;
        public int CodiceAttivita { get { return codiceattivita; } set { codiceattivita = value; OnPropertyChanged("CodiceAttivita"); } }

        private string provinciasede;
        public string ProvinciaSede { get { return provinciasede; } set { provinciasede = value; OnPropertyChanged("ProvinciaSede"); } }

        private string codiceinvioistat;
        public string CodiceInvioIstat { get { return codiceinvioistat; } set { codiceinvioistat = value; OnPropertyChanged("CodiceInvioIstat"); } }
    }
}
