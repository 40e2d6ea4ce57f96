namespace CalcoloParcellazione.Model
{
    /// <summary>
    /// Price-list header; bridator tiers refer back to it through IdTestata.
    /// </summary>
    public class Testalistinoparcella
    {

        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }

    }

    public class Dettagliolistinoparcella
    {

        public int Id { get; set; }
        public int IdTestata { get; set; }
        /// <summary>
        /// Tier upper bound: the price applies to quantities up to FinoA.
        /// </summary>
        public int FinoA { get; set; }
        public decimal Prezzo { get; set; }

    }
}
