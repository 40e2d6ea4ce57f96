using System.Collections.ObjectModel;
using Libreria;

namespace Fatturazione.Model
{
    /// <summary>
    /// A client of the internal register to bill, with its link to the customer registry
    /// (IdClifor), its reseller's licence (agent billing), its billing frequency and the products
    /// whose licences and fees are due. Scelta is the selection shown on the screen.
    /// </summary>
    public class Clientiinterno : ZENRELORModel
    {
        public int Id { get; set; }
        public int? IdClifor { get; set; }
        public string RagionprineVane { get; set; }
        public short? LicenzaUso { get; set; }
        public short? LicenzaUsoRivenditore { get; set; }
        public string CondizionePagamento { get; set; }
        /// <summary>
        /// The payment code of the e-invoicing year (PagamentoZENRELOR), set only for e-invoicing.
        /// </summary>
        public string PagamentoFe { get; set; }
        public string TipoFatturazione { get; set; }
        public byte? MeseFatturazione01 { get; set; }
        public byte? MeseFatturazione02 { get; set; }
        public byte? MeseFatturazione03 { get; set; }
        public int? NumeroCedoliniAnno { get; set; }
        private bool scelta;
        public bool Scelta
        {
            get { return scelta; }
            set { scelta = value; OnPropertyChanged("Scelta"); }
        }
        public ObservableCollection<Prodottiinterno> ListaProdotti { get; set; } = new ObservableCollection<Prodottiinterno>();
    }
}
