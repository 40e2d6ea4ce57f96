namespace CalcoloCedolini.Model
{
    /// <summary>
    /// One band of an absence event (sickness, injury, maternity): it applies up to day FinoA of
    /// the event, with the body's (Ente) and the employer's (Azienda) percentages and the codes
    /// of the allowance, top-up and deduction rows it yields. A new band copies its neighbour
    /// (Clone) and then takes its own limit.
    /// </summary>
    public class PeriodoEvento : ICloneable
    {
        public int FinoA { get; set; }
        public decimal PercentualeEnte { get; set; }
        public decimal PercentualeAzienda { get; set; }
        public int CodiceIndennita { get; set; }
        public int CodiceIntegrazione { get; set; }
        public int CodiceTrattenuta { get; set; }

        public object Clone() => MemberwiseClone();
    }

    /// <summary>
    /// A stretch of an event within one calendar month, worked out on its own.
    /// </summary>
    public class PeriodiEventiCalcoli
    {
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
    }
}
