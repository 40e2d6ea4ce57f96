/*
 * Links one article to one unit of measure, with optional load and unload coefficients. It also
 * holds the barcodes tied to that pairing, in a list that starts empty.
 */
using System;
using System.Windows.Controls;
using System.Xml.Serialization;
using System.Collections.Generic;
using System.Linq.Expressions;
using Libreria;

namespace Libreria.Model
{
    public class articoliunitamisure
    {
		public int Id { get; set; }
		public int IdArticolo { get; set; }
		public int IdUnitaMisure { get; set; }
		public string TipoCarico { get; set; }
		/// <summary>
		/// Null leaves the load coefficient unset, which is distinct from a stored zero.
		/// </summary>
		public Nullable<decimal> CoefficienteCarico { get; set; }
		public string TipoScarico { get; set; }
		public Nullable<decimal> CoefficienteScarico { get; set; }

        public virtual articoli articoli { get; set; }
        public virtual unitamisure unitamisure { get; set; }
        public virtual List<articolibarcode> articolibarcode { get; set; } = new List<articolibarcode>();
    }
}
