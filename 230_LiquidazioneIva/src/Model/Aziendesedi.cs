/*
 * Plain data row with three required ids and two nullable values, and no logic or change
 * notification.
 */
namespace LiquidazioneIva.Model
{
    public class Aziendesedi
    {
        public int Id { get; set; }
        public short IdAziende { get; set; }
        public int IdAnagrafica { get; set; }
        public int? GiornoPatrono { get; set; }
        public byte? UnitaOperativa { get; set; }
    }
}
