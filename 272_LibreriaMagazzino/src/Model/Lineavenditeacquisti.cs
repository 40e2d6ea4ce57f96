/*
 * Holds a sales or purchase line as a flat record: a TipoLinea, two Iva ids and ten nullable sc
 * integer ids, one for each amount type from Arrotondamenti to SpeseImballo.
 */
using Libreria;
using Microsoft.EntityFrameworkCore.Migrations;
using System.ComponentModel.DataAnnotations;

namespace LibreriaMagazzino.Model
{
    public class Lineavenditeacquisti
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string TipoLinea { get; set; }
        /// <summary>
        /// Despite the Id in their names, both Iva ids are strings, unlike the int? sc ids.
        /// </summary>
        public string IdIvaArt15 { get; set; }
        public string IdIvaArrotondamenti { get; set; }
        public int? scIdArrotondamenti { get; set; }
        public int? scIdMerci { get; set; }
        public int? scIdOmaggio { get; set; }
        public int? scIdSconti { get; set; }
        public int? scIdCassa { get; set; }
        public int? scIdSpeseImponibili { get; set; }
        public int? scIdSpeseIncasso { get; set; }
        public int? scIdSpeseEsenti { get; set; }
        public int? scIdSpeseTrasporto { get; set; }
        public int? scIdSpeseImballo { get; set; }
    }
}
