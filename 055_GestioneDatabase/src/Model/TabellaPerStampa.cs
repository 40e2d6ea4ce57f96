namespace GestioneDatabase.Model
{
    /// <summary>
    /// Rappresenta l'entità Logical della tabella delle stampe
    /// </summary>
    public class TabellaPerStampa
    {
        /// <summary>
        /// Numerazione dei campi
        /// </summary>
        public int Progressivo { get; set; }
        /// <summary>
        /// Nome del campo
        /// </summary>
        public string Nome { get; set; }
        /// <summary>
        /// Descrizione della tipologia di campo
        /// </summary>
        public string TipoCampo { get; set; }
        /// <summary>
        /// Indica la lunghezza, si tratta di un campo non strettamente numerico 
        /// </summary>
        public string Lunghezza { get; set; }
        /// <summary>
        /// IsNull = Campo non può essere Null
        /// </summary>
        public string Isnull { get; set; }
        /// <summary>
        /// Pk = chiave primaria
        /// </summary>
        public string Pk { get; set; }
        /// <summary>
        /// Auto = Autoincrementale
        /// </summary>
        /// <remarks>
        ///  solo il campo primario di tipo INT può essere autoincrementale
        /// </remarks>
        public string Auto { get; set; }
        /// <summary>
        /// FK (forerign key)  = chiave esterna
        /// </summary>
        public string Fk { get; set; }
        /// <summary>
        /// Annotazioni che chiariscono il contenuto del campo
        /// </summary>
        public string Annotazioni { get; set; }
    }
}
