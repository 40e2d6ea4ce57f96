using Libreria;
using System.Collections.ObjectModel;
using Raccorditassonomia = LibreriaContabilita.Model.Raccorditassonomia;

namespace BilancioCEE.Model
{
    /// <summary>
    /// Business sector with bridator two lists of taxonomy mappings. Id is short, matching
    /// Raccorditassonomia.IdSettoreAttivita.
    /// </summary>
    public class Settoriattivita : ZENRELORModel
    {
        public short Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public bool? swPredefinito { get; set; }

        /// <summary>
        /// ListaCEE and ListaNI hold the same type and are kept as separate lists. Both are null
        /// until assigned.
        /// </summary>
        public ObservableCollection<Raccorditassonomia> ListaCEE { get; set; }

        public ObservableCollection<Raccorditassonomia> ListaNI { get; set; }
    }
}
