/*
 * Plain lookup row whose Codice is text rather than a number, held alongside an integer Id and a
 * Descrizione.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace MovimentiMagazzino.Model
{
    public class CategoriaProvvigioni
    {
        public int Id { get; set; }

        public string Codice { get; set; }

        public string Descrizione { get; set; }
    }
}
