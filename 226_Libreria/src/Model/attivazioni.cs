/*
 * Records one activation for a client serial entry: date, activation code, type, optional quantity
 * and download flag, with a reference back to that serial entry.
 */
using System;
using System.Windows.Controls;
using System.Xml.Serialization;
using System.Linq.Expressions;
using Libreria;

namespace Libreria.Model
{
    public class attivazioni
    {
		public int Id { get; set; }
		public int IdClientiSeriali { get; set; }
		public System.DateTime DataEffettuazione { get; set; }
		public string CodiceAttivazione { get; set; }
		public byte Tipo { get; set; }
		/// <summary>
		/// A short, so the quantity cannot go above 32767.
		/// </summary>
		public Nullable<short> Quantita { get; set; }
		public string DateModuli { get; set; }
		public Nullable<bool> Scaricato { get; set; }

        public virtual clientiseriali clientiseriali { get; set; }
    }
}
