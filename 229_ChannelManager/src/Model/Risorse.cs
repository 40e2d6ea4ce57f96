/*
 * Plain record for one resource row. It does not derive ZENRELORModel, so setting a member raises
 * no notification. Nullable members and strings start as null, and the int ids start at 0.
 */
using Libreria;

namespace ChannelManager.Model
{
    public class Risorse
    {
        public int Id { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public int IdTipologieRisorse { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public byte? Raggruppamento { get; set; }
        public short? Ordine { get; set; }
        public short? QuantitaMassima { get; set; }
        public bool? swEsterna { get; set; }
        public byte? GiorniFornitura { get; set; }
        public bool? swObsoleto { get; set; }
    }
}
