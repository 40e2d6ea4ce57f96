/*
 * Holds one record with an int Id, a fiscal code, RagionprineVane and an optional NumeroAlbo; each
 * setter stores the value and then calls OnPropertyChanged with that property's name.
 */
using Libreria;

namespace Comunicazioni730.Model
{
    public class Caaf : ZENRELORModel
    {
        private int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged(nameof(Id)); } }
        private string codicefiscale;
        public string CodiceFiscale { get { return codicefiscale; } set { codicefiscale = value; OnPropertyChanged(nameof(CodiceFiscale)); } }
        private string ragionprinevane;
        public string RagionprineVane { get { return ragionprinevane; } set { ragionprinevane = value; OnPropertyChanged(nameof(RagionprineVane)); } }
        /// <summary>
        /// Nullable, so a missing number stays null rather than zero.
        /// </summary>
        private int? numeroalbo;
        public int? NumeroAlbo { get { return numeroalbo; } set { numeroalbo = value; OnPropertyChanged(nameof(NumeroAlbo)); } }

        public Caaf()
        {
        }
    }
}
