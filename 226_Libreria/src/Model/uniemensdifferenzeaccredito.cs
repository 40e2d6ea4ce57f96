/*
 * Stores a day difference for one event code, with an optional link to a uniemensdipendenti
 * record.
 */
using System;

namespace Libreria.Model
{
    public class uniemensdifferenzeaccredito
    {
        public int Id { get; set; }
        public Nullable<int> IdUniemensDipendenti { get; set; }
        public string CodiceEvento { get; set; }
        public int DiffGiorniSettimAccredito { get; set; }
    
        public virtual uniemensdipendenti uniemensdipendenti { get; set; }
    }
}
