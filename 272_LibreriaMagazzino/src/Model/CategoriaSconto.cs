/*
 * Holds a discount category as a plain record: an integer Id, a Codice and a Descrizione, with no
 * behaviour.
 */
using Libreria;
using Microsoft.EntityFrameworkCore.Migrations;
using System.ComponentModel.DataAnnotations;

namespace LibreriaMagazzino.Model
{
    public class CategoriaSconto
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
