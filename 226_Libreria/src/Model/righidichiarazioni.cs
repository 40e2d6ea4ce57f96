/*
 * Describes a row identified by TipoAdempimento, Quadro and CodiceRigo, with text fields for
 * Arrotondamento and Segno and no references to other types.
 */
namespace Libreria.Model
{
    public class righidichiarazioni
    {
        public int Id { get; set; }
        public string TipoAdempimento { get; set; }
        public string Quadro { get; set; }
        public string CodiceRigo { get; set; }
        public string Descrizione { get; set; }
        public string Arrotondamento { get; set; }
        /// <summary>
        /// swNonUtilizzabile is a plain bool, so it is false unless set.
        /// </summary>
        public bool swNonUtilizzabile { get; set; }
        public string CodiceStudioSettore { get; set; }
        public string Segno { get; set; }
    }
}
