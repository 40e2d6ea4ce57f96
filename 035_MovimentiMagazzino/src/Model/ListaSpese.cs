/*
 * Plain row holding an expense description, its amount and a payment description.
 */
namespace MovimentiMagazzino.Model
{
    public class ListaSpese
    {
        public string DescrizioneSpesa { get; set; }
        public decimal ImportoSpesa { get; set; }
        public string DescrizionePagamento { get; set; }
    }
}
