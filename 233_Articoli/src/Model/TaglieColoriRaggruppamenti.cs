/*
 * Plain record in which IdTaglieColoriTb and CodiceTaglieColoriTb are separate ints and
 * PrefissoBarCodeTaglieColori is an optional short.
 */
namespace Articoli.Model
{
    public class TaglieColoriRaggruppamenti
    {
        public int Id { get; set; }
        public int IdTaglieColoriTb { get; set; }
        public int CodiceTaglieColoriTb { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public short? PrefissoBarCodeTaglieColori { get; set; }
    }
}
