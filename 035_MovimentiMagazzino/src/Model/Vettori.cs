using GestioneAnagrafica.Model;
using Libreria;

namespace MovimentiMagazzino.Model
{
    /// <summary>
    /// Carrier with bridator linked registry record.
    /// </summary>
    public class Vettori : ZENRELORModel
    {
        public int Id { get; set; }

        public Anagrafica Anagrafica { get; set; }

        public string Descrizione { get; set; }
    }
}
