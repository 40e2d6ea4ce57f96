/*
 * Plain data holder linked to another record by IdAziendaAppalto; Cantiere is optional.
 */
using System;

namespace Primanota.Model
{
    public class Aziendeappaltocommessa
    {
        public Int32 Id { get; set; }
        public Int32 IdAziendaAppalto { get; set; }
        public string Descrizione { get; set; }
        public Int32? Cantiere { get; set; }
    }
}
