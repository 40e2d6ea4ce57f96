using System;
using System.Collections.ObjectModel;

namespace Fatturazionedifferita.Model
{
    /// <summary>
    /// One invoice to generate: its grouping key and the DDTs (ListaDDT) that it bills.
    /// </summary>
    public class TestataMovimenti
    {
        public int IdCliente { get; set; }
        public bool? swRaggruppamentoDDT { get; set; }
        public int? IdAgente { get; set; }
        public string CodicePagamento { get; set; }
        public bool? swCalcoloSpeseFattura { get; set; }
        public int IdDestinazione { get; set; }
        public string RiferimentoAmministrativo { get; set; }
        public int? RiferimentoSal { get; set; }
        public DateTime? DataFatturaPrincipale { get; set; }
        public string NumeroFatturaPrincipale { get; set; }
        public ObservableCollection<CorpoMovimenti> ListaDDT { get; set; }
    }

    /// <summary>
    /// A DDT of an invoice, by the Id of its movement.
    /// </summary>
    public class CorpoMovimenti
    {
        public int IdMovimento { get; set; }
    }

    /// <summary>
    /// One line of the trial run's print: an invoice row with its invoice's customer and totals.
    /// </summary>
    public class StampaFatture
    {
        public int Ordine { get; set; }
        public int CodiceCliente { get; set; }
        public string RagionprineVane { get; set; }
        public string TipoPagamento { get; set; }
        public string DescrizionePagamento { get; set; }
        public string CodiceArticolo { get; set; }
        public string Produttore { get; set; }
        public string Destinazione { get; set; }
        public string DescrizioneRigo { get; set; }
        public string UnitaMisura { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? PrezzoUnitario { get; set; }
        public decimal? Sconto01 { get; set; }
        public decimal? Sconto02 { get; set; }
        public decimal? Sconto03 { get; set; }
        public decimal? ScontoImporto { get; set; }
        public decimal? Totale { get; set; }
        public string CodiceIva { get; set; }
        public decimal TotaleDocumento { get; set; }
        public decimal TotaleImponibile { get; set; }
        public decimal TotaleImposta { get; set; }
        public decimal? ScontoFisso { get; set; }
    }
}
