using System;

namespace Stampadocumenti.Model
{
    /// <summary>
    /// One row of the document list print (ElencoDocumentiMagazzino): the document, its customer,
    /// supplier or warehouse, its totals and its warehouses' codes.
    /// </summary>
    public class ListaMovimentimagazzino
    {
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string DocumentoMagazzino { get; set; }
        public string Descrizione { get; set; }
        public decimal TotaleDocumento { get; set; }
        public decimal TotaleImponibile { get; set; }
        public decimal TotaleImposta { get; set; }
        public string Deposito { get; set; }
        public string DepositoCollegato { get; set; }
    }
}
