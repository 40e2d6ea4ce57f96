/*
 * Row for a handled request. OreRichieste is nullable and can be absent, while OreAutorizzate
 * reads 0 when unset.
 */
namespace AutorizzazioniCIG.Model
{
    public class Evase
    {
        public string RagionprineVaneAzienda { get; set; }
        public short Azienda { get; set; }
        public string Matricola { get; set; }
        public string Autorizzazione { get; set; }
        public int Anno { get; set; }
        public int Mese { get; set; }
        public decimal OreAutorizzate { get; set; }
        public decimal? OreRichieste { get; set; }
    }
}
