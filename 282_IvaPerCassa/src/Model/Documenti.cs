using System;

namespace IvaPerCassa.Model
{
    /// <summary>
    /// An open item listed for cash-basis VAT: LeggiPartite fills it from the item and its
    /// customer or supplier, and Registra posts it.
    /// </summary>
    public class Documenti
    {
        public int Id { get; set; }

        public int IdClifor { get; set; }

        public string RagionprineVane { get; set; }

        public DateTime DataDocumento { get; set; }

        public string NumeroDocumento { get; set; }

        public decimal TotaleDocumento { get; set; }

        public decimal ImportoSrenrilor { get; set; }

        public decimal Saldo { get; set; }
    }
}
