/*
 * One price value for a listino, room type and arrangiamento string over a date span; IdTipologia
 * may be null when only the code is known.
 */
using System;

namespace ChannelManager.Model
{
    [Serializable]
    public class PeriodoTariffe
    {
        public string Listino { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public int? IdTipologia { get; set; }
        public string CodiceTipologia { get; set; }
        public string Arrangiamento { get; set; }
        public decimal Valore { get; set; }
    }
}
