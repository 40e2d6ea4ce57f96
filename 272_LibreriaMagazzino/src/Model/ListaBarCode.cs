/*
 * Plain row tying one BarCode string and its TipoBarCode to Idarticolo, and optionally to an
 * IdArticoliUnitaMisure.
 */
using Libreria;

namespace LibreriaMagazzino.Model
{
    public class ListaBarCode : ZENRELORModel
    {
        
        public int Idarticolo { get; set; }
        public string TipoBarCode { get; set; }
        public string BarCode { get; set; }        
        public int? IdArticoliUnitaMisure { get; set; }
        
    }
}
