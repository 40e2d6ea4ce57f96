/*
 * Carries one row of cancellation statistics per agency, holding booking and cancellation counts,
 * room nights, percentages and day figures; every value is set by the caller, and none is computed
 * here.
 */
namespace Prenotazioni.Model
{
    public  class Cancellazioni
    {
        public int IdClifor { get; set; }
        public string Agenzia { get; set; }
        public int NumeroPrenotazioni { get; set; }
        public int RoomNights { get; set; }
        public int NumeroCancellazioni { get; set; }
        public int RoomNightsCancellazioni { get; set; }
        /// <summary>
        /// Percentages are decimals filled in from outside; this class does not derive them from
        /// the counts above.
        /// </summary>
        public decimal PercentualeCancellazioni { get; set; }
        public decimal PercentualeCancellazioneRoomNights { get; set; }
        public int GiorniAnticipoCancellazione { get; set; }
        public decimal MediaGiorniCancellazione { get; set; }
        public decimal GiorniCancellazione3 { get; set; }
        public decimal GiorniCancellazione7 { get; set; }
        public decimal GiorniCancellazione14 { get; set; }
        public decimal GiorniCancellazioneOltre { get; set; }
    }
}
