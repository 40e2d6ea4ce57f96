/*
 * Plain row of document data: a date, a number and an optional capacity, grade and quantity, with
 * no notification or validation.
 */
using System;

namespace Accise.Model
{
    public class ListaDocumenti
    {
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public decimal? Capacita { get; set; }
        public decimal? Grado { get; set; }
        public decimal? Quantita { get; set; }
    }
}
