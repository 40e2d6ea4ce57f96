using System;

namespace Fatturato.Model
{
    /// <summary>
    /// A customer with its last document of the period, for the list of customers not invoiced
    /// for a while; swSelezione marks those past their own delivery days.
    /// </summary>
    public class ListaStampaUltimoDocumento
    {
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string TipoDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public DateTime DataDocumento { get; set; }
        public bool swSelezione { get; set; }
    }
}
