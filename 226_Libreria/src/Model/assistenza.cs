/*
 * Holds one support request for an internal client: when it came in, who asked, what was asked,
 * its priority and status. It also holds an optional product, technician and follow-up dates, and
 * the interventions made for it, in a list that starts empty.
 */
using System;
using System.Windows.Controls;
using System.Xml.Serialization;
using System.Collections.Generic;
using System.Linq.Expressions;
using Libreria;

namespace Libreria.Model
{
    public class assistenza
    {
		public int Id { get; set; }
		public int IdClientiInterno { get; set; }
		public System.DateTime DataRichiesta { get; set; }
		public string NomeContatto { get; set; }
		public string Descrizione { get; set; }
		public Nullable<int> IdProdottiInterno { get; set; }
		/// <summary>
		/// A byte, so the priority must fit 0 to 255; a value such as 300 cannot be stored.
		/// </summary>
		public byte Priorita { get; set; }
		public string Stato { get; set; }
		public Nullable<System.DateTime> DataRichiamo { get; set; }
		public Nullable<int> IdTecniciLavorazione { get; set; }
		public Nullable<System.DateTime> ProssimoContatto { get; set; }
		public string StatoAmministrazione { get; set; }

        public virtual clientiinterno clientiinterno { get; set; }
        public virtual prodottiinterno prodottiinterno { get; set; }
        public virtual tecnici tecnici { get; set; }
        public virtual List<interventi> interventi { get; set; } = new List<interventi>();
    }
}
