/*
 * A plain row tying a table name to its parent through IdSegnalibriFiltri.
 */
using Libreria;

namespace BilancioCEE.Model
{
    public class Segnalibrifiltritabelle : ZENRELORModel
    {
        public int Id { get; set; }
        public int IdSegnalibriFiltri { get; set; }
        public string NomeTabella { get; set; }
    }
}
