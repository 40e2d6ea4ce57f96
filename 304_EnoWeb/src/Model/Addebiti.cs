/*
 * A plain data class for one charge record, with auto-properties and no change notification. Its
 * nullable ids and price let a charge exist without a deposit, order number or linked movement.
 */
using Libreria;
using LibreriaMagazzino;
using System;

namespace EnoWeb.Model
{
    public class Addebiti
    {
        public int Id { get; set;} 
        public int? IdDeposito { get; set; }
        public DateTime DataAddebito { get; set;}
        public string   CodiceArticolo{ get; set;}
        public string Descrizione { get; set;}
        public decimal Quantita { get; set;}
        /// <summary>
        /// Null when the charge carries no unit price of bridator own.
        /// </summary>
        public decimal? PrezzoUnitario { get; set;}
        public string Buono { get; set;}
        public int? Comanda { get; set;}
        public int? IdGestionePuntiAddebito { get; set; }
       
        public int? EnowebIdMovimento { get; set; }
    }
}
