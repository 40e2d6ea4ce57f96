/*
 * Holds a producer record. Its Id is a nullable short, so an instance can have no Id at all,
 * unlike the int keys of the other models.
 */
using Libreria;
using Microsoft.EntityFrameworkCore.Migrations;
using System.ComponentModel.DataAnnotations;

namespace LibreriaMagazzino.Model
{
    public class Produttori
    {
        public short? Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public byte? PrefissoBarCodeTaglieColori { get; set; }
        public string Sigla { get; set; }
    }
}
