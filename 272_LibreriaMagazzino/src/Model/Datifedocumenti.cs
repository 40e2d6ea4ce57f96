using System;
using System.Collections.ObjectModel;

namespace LibreriaMagazzino.Model
{
    /// <summary>
    /// Linked document reference for an invoice, belonging to bridator Datife through IdDatiFE.
    /// </summary>
    [Serializable]
    public class Datifedocumenti
    {
        public int Id { get; set; }
        public int IdDatiFE { get; set; }
        public string Sezione { get; set; }
        public string NumeroDocumento { get; set; }
        public DateTime? DataDocumento { get; set; }
        public string CodiceCommessaConvenzione { get; set; }
        public string CodiceCUP { get; set; }
        public string CodiceCIG { get; set; }
        /// <summary>
        /// The movement rows this document reference covers.
        /// </summary>
        public ObservableCollection<Datiferighimovimenti> ListaRighi { get; set; }
    }
}
