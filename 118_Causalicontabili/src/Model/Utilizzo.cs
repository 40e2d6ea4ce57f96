/*
 * One row of the usage list from LeggiUtilizzo; Contropartita is never set there and stays null
 * until the caller fills it.
 */
using Libreria;

namespace Causalicontabili.Model
{
    public class Utilizzo : ZENRELORModel
    {
        public int Codice { get; set; }
        public string RagionprineVane { get; set; }
        public int Esercizio { get; set; }
        public string TipoContropartita { get; set; }
        public int? IdContropartita{ get; set; }
        public string Contropartita { get; set; }
    }
}
