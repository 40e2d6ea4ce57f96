using System;

namespace Sian.Model
{
    /// <summary>
    /// The depots, sites, customers/suppliers and intra-EU countries that the screen reads: the
    /// libraries' records under the names this part uses, with the SIAN fields it writes to file.
    /// </summary>
    public class Deposito : LibreriaMagazzino.Model.Deposito
    {
        public decimal? sianCapacita { get; set; }
    }

    public class Aziendesedi : LibreriaMagazzino.Model.Aziendesedi
    {
        public string RagionprineVane { get; set; }
        public string sianCodiceStabilimento { get; set; }
    }

    public class Clifor : LibreriaMagazzino.Model.Clifor
    {
        public string Indirizzo { get; set; }
        public string ComuneLegale { get; set; }
        public int Cap { get; set; }
        public string Citta { get; set; }
        public string Provincia { get; set; }
        public string PartitaIva { get; set; }
        public string CodiceFiscale { get; set; }
    }

    public class nazioniintra : Libreria.Model.nazioniintra { }

    /// <summary>
    /// A movement row shown by the data check: the whole quantity, and in QuantitaSian the
    /// kilograms converted to litres where the operation asks for them.
    /// </summary>
    public class ListaMovimentiCtr
    {
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string Causale { get; set; }
        public int Rigo { get; set; }
        public int? CodiceClifor { get; set; }
        public string CausaleSian { get; set; }
        public decimal? Quantita { get; set; }
        public string Deposito { get; set; }
        public string Lotto { get; set; }
        public decimal? QuantitaSian { get; set; }
    }
}
