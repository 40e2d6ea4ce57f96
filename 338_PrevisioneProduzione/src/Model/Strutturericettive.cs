/*
 * Holds one accommodation structure as a set of bindable fields, each backed by a private field
 * whose setter stores the value and then notifies listeners through the ZENRELORModel base. The
 * view model loads a collection of these from its provider to fill the structure filter, and adds
 * one extra instance with Id 0 and description TUTTE when there is more than one. Only Id and
 * Descrizione are read there, to pass the chosen structure to the data queries and to write the
 * report header.
 */
namespace PrevisioneProduzione.Model
{
    /// <summary>
    /// Instances are built either by the provider or directly with an object initializer, as the
    /// view model does for its TUTTE entry.
    /// </summary>
    public class Strutturericettive : Libreria.ZENRELORModel
    {
        private int id;
        /// <summary>
        /// Every setter raises change notification through the ZENRELORModel base so bound controls
        /// refresh.
        /// </summary>
        public int Id { get { return id; } set { id = value; base.OnPropertyChanged("Id"); } }

        private string descrizione;
        public string Descrizione { get { return descrizione; } set { descrizione = value; base.OnPropertyChanged("Descrizione"); } }

        private string tipoesercizio;
        public string TipoEsercizio { get { return tipoesercizio; } set { tipoesercizio = value; base.OnPropertyChanged("TipoEsercizio"); } }

        private string categoria;
        public string Categoria { get { return categoria; } set { categoria = value; base.OnPropertyChanged("Categoria"); } }

        /// <summary>
        /// IdAzienda and IdAttivita are nullable, so an unset link reads null rather than 0.
        /// </summary>
        private short? idazienda;
        public short? IdAzienda { get { return idazienda; } set { idazienda = value; base.OnPropertyChanged("IdAzienda"); } }

        private int? idattivita;
        public int? IdAttivita { get { return idattivita; } set { idattivita = value; base.OnPropertyChanged("IdAttivita"); } }

        private string comunesede;
        public string ComuneSede { get { return comunesede; } set { comunesede = value; base.OnPropertyChanged("ComuneSede"); } }

        /// <summary>
        /// CodiceAzienda and CodiceAttivita are plain ints and read 0 until they are assigned.
        /// </summary>
        private int codiceazienda;
        public int CodiceAzienda { get { return codiceazienda; } set { codiceazienda = value; base.OnPropertyChanged("CodiceAzienda"); } }

        private int codiceattivita;
        public int CodiceAttivita { get { return codiceattivita; } set { codiceattivita = value; base.OnPropertyChanged("CodiceAttivita"); } }

        private string provinciasede;
        public string ProvinciaSede { get { return provinciasede; } set { provinciasede = value; base.OnPropertyChanged("ProvinciaSede"); } }

        private string codiceinvioistat;
        public string CodiceInvioIstat { get { return codiceinvioistat; } set { codiceinvioistat = value; base.OnPropertyChanged("CodiceInvioIstat"); } }

    }
}
