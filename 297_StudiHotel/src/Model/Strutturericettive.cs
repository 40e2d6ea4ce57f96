/*
 * Bindable accommodation-structure record used for the selection list and the filter of the
 * studies screen. Each setter stores its backing field and then calls the inherited
 * OnPropertyChanged with the property's own name. The closures are held in a separate collection.
 * The view model appends an extra entry with Id 0 and Descrizione "TUTTE" when more than one
 * structure is loaded.
 */
namespace StudiHotel.Model
{
    public class Strutturericettive : Libreria.ZENRELORModel
    {
        private int id;
        private string descrizione;
        private string tipoesercizio;
        private string categoria;
        private short? idazienda;
        private int? idattivita;
        private string comunesede;
        private int codiceazienda;
        private int codiceattivita;
        private string provinciasede;
        private string codiceinvioistat;
        /// <summary>
        /// The name passed to OnPropertyChanged must match the property name exactly, or bindings
        /// are not refreshed. There is no equality check, so assigning the same value still raises
        /// the notification.
        /// </summary>
        public int Id { get { return id; } set { id = value; this.OnPropertyChanged("Id"); } }
        public string Descrizione { get { return descrizione; } set { descrizione = value; this.OnPropertyChanged("Descrizione"); } }
        public string TipoEsercizio { get { return tipoesercizio; } set { tipoesercizio = value; this.OnPropertyChanged("TipoEsercizio"); } }
        public string Categoria { get { return categoria; } set { categoria = value; this.OnPropertyChanged("Categoria"); } }
        /// <summary>
        /// IdAzienda and IdAttivita are nullable and can stay unset, while CodiceAzienda and
        /// CodiceAttivita always hold an int, 0 by default.
        /// </summary>
        public short? IdAzienda { get { return idazienda; } set { idazienda = value; this.OnPropertyChanged("IdAzienda"); } }
        public int? IdAttivita { get { return idattivita; } set { idattivita = value; this.OnPropertyChanged("IdAttivita"); } }
        public string ComuneSede { get { return comunesede; } set { comunesede = value; this.OnPropertyChanged("ComuneSede"); } }
        public int CodiceAzienda { get { return codiceazienda; } set { codiceazienda = value; this.OnPropertyChanged("CodiceAzienda"); } }
        public int CodiceAttivita { get { return codiceattivita; } set { codiceattivita = value; this.OnPropertyChanged("CodiceAttivita"); } }
        public string ProvinciaSede { get { return provinciasede; } set { provinciasede = value; this.OnPropertyChanged("ProvinciaSede"); } }
        public string CodiceInvioIstat { get { return codiceinvioistat; } set { codiceinvioistat = value; this.OnPropertyChanged("CodiceInvioIstat"); } }

        /// <summary>
        /// An auto-property that raises no notification. Replacing the whole collection does not
        /// refresh bindings; only changes inside the ObservableCollection are observed.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<StudiHotel.Model.Strutturericettivechiusure> ListaChiusure { get; set; }
    }
}
