#nullable disable

namespace LibreriaMagazzino.Model
{
    /// <summary>
    /// Plain data holder with no change notification, unlike the other models here, so editing a
    /// property after binding does not refresh the view. Nullable checks are off, so RagionprineVane
    /// may hold null.
    /// </summary>
    public class Fido
    {
        public string RagionprineVane { get; set; }

        /// <summary>
        /// Each period has a total plus Riba and Rid parts. No code here keeps the parts summed to
        /// the total; whatever fills this object must do so.
        /// </summary>
        public decimal Scaduto { get; set; }
        public decimal ScadutoRiba { get; set; }
        public decimal ScadutoRid { get; set; }

        public decimal MeseCorrente { get; set; }
        public decimal MeseCorrenteRiba { get; set; }
        public decimal MeseCorrenteRid { get; set; }

        public decimal MeseUno { get; set; }
        public decimal MeseUnoRiba { get; set; }
        public decimal MeseUnoRid { get; set; }
        
        public decimal MeseDue { get; set; }
        public decimal MeseDueRiba { get; set; }
        public decimal MeseDueRid { get; set; }
        
        public decimal MeseTre { get; set; }
        public decimal MeseTreRiba { get; set; }
        
        public decimal MeseTreRid { get; set; }
        public decimal OltreTre { get; set; }

        public decimal OltreTreRiba { get; set; }
        public decimal OltreTreRid { get; set; }
        
        public decimal NotaCredito { get; set; }
        public decimal SaldoContabile { get; set; }
        public decimal SaldoContabileRiba { get; set; }
        public decimal SaldoContabileRid { get; set; }
        
        public decimal DDTDaFatturare { get; set; }
        public decimal OrdiniInevasi { get; set; }
        public decimal DocumentiNonContabilizzati { get; set; }
        /// <summary>
        /// Esposizione, FidoConcesso and FidoResiduo are stored values, never computed here, so
        /// changing an amount above does not update them.
        /// </summary>
        public decimal Esposizione { get; set; }
        public decimal FidoConcesso { get; set; }
        public decimal FidoResiduo { get; set; }
    }
}
