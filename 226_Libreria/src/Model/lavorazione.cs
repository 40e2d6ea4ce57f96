/*
 * Logs the hours worked on a date for one assignment. Ore is a short, so fractional hours cannot
 * be stored.
 */
using System;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    public class lavorazione
    {
        public int Id { get; set; }
        public int IdAssegnazione { get; set; }
        public System.DateTime Data { get; set; }
        public short Ore { get; set; }
        public string Descrizione { get; set; }
        public virtual assegnazioni assegnazioni { get; set; }
    }
 }
