using Libreria;

namespace TabelleIrpef.Model
{
    /// <summary>
    /// One bracket of the ordinary income tax for a year: the rate applied up to Reddito.
    /// </summary>
    public class IrpefOrdinaria
    {
        public int Id { get; set; }
        public int Anno { get; set; }
        public decimal Reddito { get; set; }
        public decimal Aliquota { get; set; }
    }

    public class Regioni
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }

    /// <summary>
    /// One bracket of a region's surcharge for a year.
    /// </summary>
    public class IrpefRegionale
    {
        public int Id { get; set; }
        public int Anno { get; set; }
        public decimal Reddito { get; set; }
        public decimal Aliquota { get; set; }
        public decimal? AliquotaHandicap { get; set; }
        public decimal? RedditoUnico { get; set; }
        public bool? swInteroImponibile { get; set; }
        public Regioni Regione { get; set; }
    }

    public class Province : ZENRELORModel
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string CodiceAuto { get; set; }
    }

    public class Comuni
    {
        public string CodiceCatastale { get; set; }
        public string Descrizione { get; set; }
        public int? IdProvince { get; set; }
    }

    /// <summary>
    /// A municipality's surcharge for a year: one rate, or up to five rates each up to its bracket
    /// (Scaglione), and the income exempted.
    /// </summary>
    public class IrpefComunale : ZENRELORModel
    {
        public int Id { get; set; }
        public int Anno { get; set; }
        public Comuni Comune { get; set; }
        public Province Provincia { get; set; }
        public bool swAliquotaUnica { get; set; }
        public bool? swScaglioni { get; set; }
        public decimal Aliquota1 { get; set; }
        public decimal? Scaglione1 { get; set; }
        public decimal? Aliquota2 { get; set; }
        public decimal? Scaglione2 { get; set; }
        public decimal? Aliquota3 { get; set; }
        public decimal? Scaglione3 { get; set; }
        public decimal? Aliquota4 { get; set; }
        public decimal? Scaglione4 { get; set; }
        public decimal? Aliquota5 { get; set; }
        public decimal? Scaglione5 { get; set; }
        public decimal? Esenzione { get; set; }
    }
}
