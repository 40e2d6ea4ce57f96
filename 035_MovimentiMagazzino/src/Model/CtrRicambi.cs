/*
 * Carries an optional article id plus a code and description, on a ZENRELORModel base.
 */
using Libreria;

namespace MovimentiMagazzino.Model
{
    public class CtrRicambi : ZENRELORModel
    {
        public int? IdArticolo { get; set; }

        public string Codice { get; set; }

        public string Descrizione { get; set; }
    }
}
