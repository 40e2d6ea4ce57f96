/*
 * One computed due date with its amount, built by CalcoloScadenze.
 */
#define TraceChiamate
using System;

namespace CondizioniPagamento.Model
{
    public class Scadenze
    {
        public DateTime DataScadenza { get; set; }
        public decimal ImportoScadenza { get; set; }
    }
}
