/*
 * Plain room and guest counts; nothing checks that CamereOccupate stays within TotaleCamere.
 */
namespace RiassuntoGiornaliero.Model
{
    public class DatiOccupazione
    {
        public int TotaleCamere { get; set; }
        public int CamereChiuse { get; set; }
        public int CamereOccupate { get; set; }
        public int Presenze { get; set; }
        public int Arrivi { get; set; }
    }
}
