/*
 * Flat record of one dated occupancy entry for a resource, with guest count, type id and a decimal
 * value.
 */
using System;

namespace AnalisiProduzione.Model
{
    public class TamponeOccupazione
    {
        public DateTime Data { get; set; }
        public int IdRisorsa { get; set; }
        public int NumeroOspiti { get; set; }
        public int IdTipologia { get; set; }
        public decimal Valore { get; set; }
    }
}
