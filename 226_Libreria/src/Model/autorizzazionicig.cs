using System;
using System.Windows.Controls;
using System.Xml.Serialization;
using System.Collections.Generic;
using System.Linq.Expressions;
using Libreria;

namespace Libreria.Model
{
    /// <summary>
    /// Authorisation header for one company-entity link, for one year and month, with bridator detail
    /// rows and sr41 rows as children.
    /// </summary>
    public class autorizzazionicig
    {
		public int Id { get; set; }
		public int IdAziendeEnti { get; set; }
		public string Tipo { get; set; }
		public short Anno { get; set; }
		/// <summary>
		/// Held in a byte, so the month must fit in 0 to 255.
		/// </summary>
		public byte Mese { get; set; }
		public string NumeroAutorizzazione { get; set; }
		public Nullable<bool> swPagamentoDiretto { get; set; }
		public Nullable<bool> swContributoAddizionale { get; set; }
		public Nullable<bool> swDlgs1482015 { get; set; }
		public Nullable<short> ContributoAddizionaleDlgs1482015 { get; set; }
		public string TipoFondo { get; set; }
		public Nullable<bool> swCovid19 { get; set; }
		public string TipoCovid { get; set; }
		/// <summary>
		/// All SR41 fields are nullable, so a header can be saved without them.
		/// </summary>
		public Nullable<int> SR41SedeINPS { get; set; }
		public Nullable<System.DateTime> SR41DataAutorizzazione { get; set; }
		public string SR41OrarioOperai { get; set; }
		public string SR41OrarioImpiegati { get; set; }
		public Nullable<System.DateTime> SR41DataInizio { get; set; }
		public Nullable<System.DateTime> SR41DataFine { get; set; }
		public Nullable<bool> swUniemensCig { get; set; }

        public virtual aziendeenti aziendeenti { get; set; }
        /// <summary>
        /// Both child lists start empty, so a new header can take rows before bridator first save.
        /// </summary>
        public virtual List<autorizzazionecigdettaglio> autorizzazionecigdettaglio { get; set; } = new List<autorizzazionecigdettaglio>();
        public virtual List<autorizzazionicigsr41> autorizzazionicigsr41 { get; set; } = new List<autorizzazionicigsr41>();
    }
}
