using System.Collections.Generic;

namespace SchedeContabili.Model
{
    /// <summary>
    /// A balance-sheet taxonomy row: with a null Tipo it is a kind of balance sheet (CEEA...),
    /// otherwise an item of that kind; ListaAnni holds its rows of each fiscal year.
    /// </summary>
    public class Tassonomiabilanci
    {
        public int Id { get; set; }
        public string Tassonomia { get; set; }
        public string Tipo { get; set; }
        public string Descrizione { get; set; }
        public List<Libreria.Model.tassonomiabilanciesercizi> ListaAnni { get; set; }
    }
}
