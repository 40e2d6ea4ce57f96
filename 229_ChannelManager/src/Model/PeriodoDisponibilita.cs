/*
 * Room count for a room type over a date span; the nullable IdTipologia lets a row carry only
 * CodiceTipologia.
 */
using System;

namespace ChannelManager.Model
{
    [Serializable]
    public class PeriodoDisponibilita
    {
        public int? IdTipologia { get; set; }
        public string CodiceTipologia { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public int NumeroCamere { get; set; }
    }
}
