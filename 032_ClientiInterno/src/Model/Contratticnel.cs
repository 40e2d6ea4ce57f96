namespace ClientiInterno.Model
{
    /// <summary>
    /// Row describing a collective labour agreement as read for lookups. It has no change
    /// notification, so edits do not refresh bound views.
    /// </summary>
    public class Contratticnel
    {
        /// <summary>
        /// CODICE DEL CCNL
        /// </summary>
        public string Codice { get; set; }
        /// <summary>
        /// DESCRIZIONE DEL CCNL
        /// </summary>
        public string Descrizione { get; set; }
        /// <summary>
        /// AREA
        /// </summary>
        public string Area { get; set; }
        /// <summary>
        /// CONTRAENTI DEL CCNL
        /// </summary>
        public string Contraenti { get; set; }
        /// <summary>
        /// MESE INIZIALE DEL CONRATTO
        /// </summary>
        public int? MeseIniziale { get; set; }
        /// <summary>
        /// MESE FINALE DEL CONTRATTO
        /// </summary>
        public int? MeseFinale { get; set; }
        /// <summary>
        /// ULTIMA VERSIONE DEL CONTRATTO
        /// </summary>
        public string UltimaVersione { get; set; }
        /// <summary>
        /// NOTE DEL CONTRATTO
        /// </summary>
        public string Note { get; set; }
        /// <summary>
        /// DESCRIZIONE DELL'AREA
        /// </summary>
        public string DescrizioneArea { get; set; }
        /// <summary>
        /// Agreement code plus description, kept separately from Codice and Descrizione.
        /// </summary>
        public string Contrattoccnl { get; set; }

    }
}
