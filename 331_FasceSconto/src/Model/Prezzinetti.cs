/*
 * Plain record pairing a non-nullable int id with a list code and a description.
 */
namespace FasceSconto.Model
{
    public class Prezzinetti
    {
        public int Id { get; set; }
        public string CodiceListino { get; set; }
        public string Descrizione { get; set; }
    }
}
