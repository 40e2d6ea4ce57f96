/*
 * A summary row of a movement shown in the list; its Id is used to fetch the full record through
 * CaricaMovimento.
 */
using System;

namespace MovimentiParcellazione.Model
{
    public class InfoMovimento
    {

        public int Id { get; set; }
        public string  Cliente { get; set; }
        public string  Tecnico { get; set; }
        public DateTime Data { get; set; }

        public string Descrizione { get; set; }

    }
}
