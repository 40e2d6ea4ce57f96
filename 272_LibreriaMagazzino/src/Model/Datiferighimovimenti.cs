using System;

namespace LibreriaMagazzino.Model
{
    /// <summary>
    /// Ties a linked document (Datifedocumenti, through IdDatiFeDocumenti) to one source row; each
    /// source id is nullable because a row comes from one origin only.
    /// </summary>
    [Serializable]
    public class Datiferighimovimenti
    {
        public int Id { get; set; }
        public int IdDatiFeDocumenti { get; set; }
        public int? IdMovimentiMagazzinoArticoli { get; set; }
        public int? IdCassaDettaglio { get; set; }
        public int? IdMovimentiParcellazione { get; set; }
    }
}
