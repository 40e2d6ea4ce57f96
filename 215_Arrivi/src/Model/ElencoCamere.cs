/*
 * Flat row for a room list, giving the detail, the room type and order, the room itself, the guest
 * count and its preparation.
 */
namespace Arrivi.Model
{
    #region

    public class ElencoCamere
    {
        public int IdDettaglio { get; set; }
        public string DescrizioneDettaglio { get; set; }
        public string Tipo { get; set; }
        public short? Ordine { get; set; }
        public string Camera { get; set; }
        public int NumeroOspiti { get; set; }
        public string PreparazioneCamera { get; set; }
    }
    #endregion

}
