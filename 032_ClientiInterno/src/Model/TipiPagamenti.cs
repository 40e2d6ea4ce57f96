namespace ClientiInterno.Model
{
    /// <summary>
    /// Lookup pair of payment type code and description.
    /// </summary>
    public class TipiPagamenti
    {
        /// <summary>
        /// CODICE DEL TIPO DI PAGAMENTO
        /// </summary>
        public string Codice { get; set; }
        /// <summary>
        /// DESCRIZIONE DEL SOTTOTIPO
        /// </summary>
        public string Descrizione { get; set; }
    }
}
