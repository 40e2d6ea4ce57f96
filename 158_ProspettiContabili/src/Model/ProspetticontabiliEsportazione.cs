/*
 * Plain export row pairing a sub-account, cost centre, unit, sign and description with a decimal
 * value, without change notification.
 */
namespace ProspettiContabili.Model
{
    public class ProspetticontabiliEsportazione
    {
        public string Sottoconto { get; set; }

        public string CentroCosto { get; set; }

        public string UnitaOperativa { get; set; }

        public string Segno { get; set; }

        public string Descrizione { get; set; }

        public decimal Valore { get; set; }
    }
}
