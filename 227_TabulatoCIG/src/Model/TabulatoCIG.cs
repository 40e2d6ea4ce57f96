namespace TabulatoCIG.Model
{
    /// <summary>
    /// Selection state passed to the provider; the view model keeps it in step with bridator own
    /// properties.
    /// </summary>
    public class TabulatoCIG
    {
        public int MeseCorrente { get; set; }
        public int AnnoCorrente { get; set; }
        public Libreria.GestioneTabelle.Tabelle Azienda { get; set; }
        public Libreria.GestioneTabelle.Tabelle Attivita { get; set; }
        public Libreria.GestioneTabelle.Tabelle Tipo { get; set; }
        /// <summary>
        /// When true, printing uses the per-site report and requires a company.
        /// </summary>
        public bool swCantiereDettaglio { get; set; }
    }
}
