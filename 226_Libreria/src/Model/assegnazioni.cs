/*
 * Records one assignment of a job order to a technician, with its date, an optional completion
 * date, release details and script text, plus a list of work entries that starts empty.
 */
using System;
using System.Windows.Controls;
using System.Xml.Serialization;
using System.Collections.Generic;
using System.Linq.Expressions;
using Libreria;

namespace Libreria.Model
{
    public class assegnazioni
    {
		public int Id { get; set; }
		public int IdCommesse { get; set; }
		public int IdTecnico { get; set; }
		public System.DateTime Data { get; set; }
		public string Descrizione { get; set; }
		/// <summary>
		/// Null leaves the completion date unset, unlike Data, which cannot be null.
		/// </summary>
		public Nullable<System.DateTime> DataUltimazione { get; set; }
		public string Bollettino { get; set; }
		public string VersioneRilascio { get; set; }
		public string ScriptSql { get; set; }

        public virtual commesse commesse { get; set; }
        public virtual tecnici tecnici { get; set; }
        public virtual List<lavorazione> lavorazione { get; set; } = new List<lavorazione>();
    }
}
