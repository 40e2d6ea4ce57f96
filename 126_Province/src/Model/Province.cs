namespace Province.Model
{
    /// <summary>
    /// Classe che rappresenta una provincia
    /// </summary>
    public class Province
    {
        public short Id { get; set; }
        public string Descrizione { get; set; }

        /// <summary>
        /// id della regione, chiave esterna
        /// </summary>
        public short IdRegione { get; set; }

        /// <summary>
        /// Region description copied from the region list at load time, used for display and for
        /// sorting.
        /// </summary>
        public string Regione { get; set; }
        public short CodiceIstat { get; set; }
        public string CodiceAuto { get; set; }
    }
}
