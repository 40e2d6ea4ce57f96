/*
 * Defines two summary row shapes. Deleghefile's setters each call OnPropertyChanged. Elenco is a
 * plain auto-property record that adds a TipoVersamento string and holds the company code as int
 * rather than short.
 */
using System.Xml.Serialization;
using Libreria;

namespace Deleghe.Model
{
    /// <summary>
    /// One row of the export summary: a company, bridator account, bridator form number and amount.
    /// </summary>
    public class Deleghefile : ZENRELORModel
    {
        short codiceazienda;
        public short CodiceAzienda { get { return codiceazienda; } set { codiceazienda = value; OnPropertyChanged("CodiceAzienda"); } }
        string ragionprinevane;
        public string RagionprineVane { get { return ragionprinevane; } set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); } }
        string iban;
        public string Iban { get { return iban; } set { iban = value; OnPropertyChanged("Iban"); } }
        int nrdelega;
        public int NrDelega { get { return nrdelega; } set { nrdelega = value; OnPropertyChanged("NrDelega"); } }
        /// <summary>
        /// Stored as decimal, so amounts keep exact cents without binary rounding.
        /// </summary>
        decimal importo;
        public decimal Importo { get { return importo; } set { importo = value; OnPropertyChanged("Importo"); } }
    }
    public class Elenco
    {
        public int CodiceAzienda { get; set; }
        public string RagionprineVane { get; set; }
        public int Numero { get; set; }
        public decimal Importo { get; set; }
        public string TipoVersamento { get; set; }

    }
}
