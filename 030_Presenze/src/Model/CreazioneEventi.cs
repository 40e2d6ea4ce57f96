		/*
		 * Plain carrier of the inputs for creating events: a work relationship, a presence code, a
		 * start and end date and an hours amount.
		 */
		using System;
using Libreria;
using System.ComponentModel.DataAnnotations;
using Key = System.ComponentModel.DataAnnotations.KeyAttribute;

namespace Presenze.Model
{
    public class CreazioneEventi
    {
        public int IdRapportoLavoro { get; set; }
        public int IdCodicePresenza { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public decimal Ore { get; set; }
    }
}
