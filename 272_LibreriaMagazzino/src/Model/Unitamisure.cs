/*
 * Holds a unit of measure as a flat record. NumeroMisure is a non-null Int16 kept beside three
 * DescrizioneMisura slots, swDefault is a required bool and swRichiestaNumeroEtichette an optional
 * one.
 */
using Libreria;
using Microsoft.EntityFrameworkCore.Migrations;
using System;
using System.ComponentModel.DataAnnotations;

namespace LibreriaMagazzino.Model
{
    public class Unitamisure
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string TipoMisura { get; set; }
        public Int16 NumeroMisure { get; set; }
        public string DescrizioneMisura01 { get; set; }
        public string DescrizioneMisura02 { get; set; }
        public string DescrizioneMisura03 { get; set; }
        public bool swDefault { get; set; }
        public bool? swRichiestaNumeroEtichette { get; set; }
    }
}
