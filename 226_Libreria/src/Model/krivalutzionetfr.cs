/*
 * Stores one coefficient per year and month. Coefficiente is always present, while Indice may be
 * null.
 */
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    public class krivalutzionetfr 
    { 
        public int Id { get; set; }
        public int Anno { get; set; }
        public int Mese { get; set; }
        public decimal Coefficiente { get; set; }
        public decimal? Indice { get; set; }
    }
 }
