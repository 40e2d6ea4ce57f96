/*
 * Holds one size or colour table entry as a flat record: Tipo, Codice, Descrizione, two optional
 * alternative codes and a nullable IdVariante.
 */
using Libreria;
using Microsoft.EntityFrameworkCore.Migrations;
using System;
using System.ComponentModel.DataAnnotations;

namespace LibreriaMagazzino.Model
{
    public class Tagliecoloritb
    {
        public int Id { get; set; }
        public string Tipo { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string CodiceAlternativo1 { get; set; }
        public string CodiceAlternativo2 { get; set; }
        public Int32? IdVariante { get; set; }
    }
}
