/*
 * Plain holder pairing a printer name with an integer order.
 */
namespace GestionePuntiAddebito.VVModel
{
    public class ComandaStampantiDiverse
    {
        public string NomeStampante { get; set; }
        public int Ordine { get; set; }
    }
}
