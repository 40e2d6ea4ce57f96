using Libreria.Model;

namespace DocumentiMagazzino.Model
    {
    /// <summary>
    /// Holds the Id and Descrizione filled from stampantiruoli rows whose Tipo is SCONTRINO.
    /// </summary>
    public class Stampantiruoli
        {
        public int Id { get; set; }
        public string Descrizione { get; set; }

        }
    }
