namespace ClientiInterno.Model
{
    /// <summary>
    /// DTO CONTENENTE LE PROPRIETA' RELATIVE AI GRUPPI DI MERCE
    /// </summary>
    public class GruppiMerce
    {
        /// <summary>
        /// IDENTIFICATIVO GRUPPO MERCE
        /// </summary>
        public int Id { get; set; }
        /// <summary>
        /// DESCRIZIONE GRUPPO MERCE
        /// </summary>
        public string Descrizione { get; set; }
        /// <summary>
        /// IDENTIFICATIVO GRUPPO PADRE
        /// </summary>
        public int? IdParent { get; set; }
    }
}
