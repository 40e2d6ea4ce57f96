/*
 * Holds one contract of a company: description, optional start and end dates, work type,
 * contracting body, client, protocol number and unit codes. It has references to the company and
 * to two registry records, and lists of job orders and stock movements that start empty.
 */
using System;
using System.Windows.Controls;
using System.Xml.Serialization;
using System.Collections.Generic;
using System.Linq.Expressions;
using Libreria;

namespace Libreria.Model
{
    public class aziendeappalto
    {
		public int Id { get; set; }
		/// <summary>
		/// A short, matching the short Id of aziende.
		/// </summary>
		public short IdAzienda { get; set; }
		public string Descrizione { get; set; }
		public Nullable<System.DateTime> DataInizio { get; set; }
		public Nullable<System.DateTime> DataFine { get; set; }
		public string TipologiaLavoro { get; set; }
		public Nullable<int> EnteAppaltante { get; set; }
		public string EnteTipo { get; set; }
		public string CETipoLavoro { get; set; }
		public string CIP { get; set; }
		public Nullable<int> IDCommittente { get; set; }
		public string NumeroProtocollo { get; set; }
		public Nullable<bool> swCoobbligato { get; set; }
		public Nullable<byte> UnitaOperativa { get; set; }
		public Nullable<byte> UnitaProduttiva { get; set; }

        public virtual aziende aziende { get; set; }
        public virtual anagrafica anagrafica { get; set; }
        /// <summary>
        /// Second anagrafica reference, whose suffix matches the IDCommittente field.
        /// </summary>
        public virtual anagrafica anagrafica_IDCommittente { get; set; }
        public virtual List<aziendeappaltocommessa> aziendeappaltocommessa { get; set; } = new List<aziendeappaltocommessa>();
        public virtual List<movimentimagazzino> movimentimagazzino { get; set; } = new List<movimentimagazzino>();
    }
}
