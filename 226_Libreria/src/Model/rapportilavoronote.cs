/*
 * Holds a dated free-text note for an employment relationship; Data is required and is
 * DateTime.MinValue if never set.
 */
using System;

namespace Libreria.Model
{
    public class rapportilavoronote
    {
        public int Id { get; set; }
        public int IdRapportoLavoro { get; set; }
        public DateTime Data { get; set; }
        public string Nota { get; set; }
        public virtual rapportilavoro rapportilavoro { get; set; }
    }
}
