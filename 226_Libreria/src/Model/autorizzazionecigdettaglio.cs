/*
 * Holds one detail row of an authorisation, with hours, hours not authorised and optional amounts
 * and flags. The row is tied both to its header through IdAutorizzazioneCIG and to a payroll event
 * calculation.
 */
using System;
using System.Windows.Controls;
using System.Xml.Serialization;
using System.Linq.Expressions;
using Libreria;

namespace Libreria.Model
{
    public class autorizzazionecigdettaglio
    {
		public int Id { get; set; }
		public int IdAutorizzazioneCIG { get; set; }
		public decimal Ore { get; set; }
		/// <summary>
		/// Whole numbers only, from -32768 to 32767, unlike the decimal ImportoANF on the sr41
		/// rows.
		/// </summary>
		public Nullable<short> ImportoANF { get; set; }
		public Nullable<short> TrattenutaPensionati { get; set; }
		public Nullable<bool> swIBAN { get; set; }
		public Nullable<bool> swTrattenutaSindacato { get; set; }
		public int IdCedoliniEventiCalcoli { get; set; }
		public Nullable<decimal> OreNonAutorizzate { get; set; }
		public Nullable<bool> swDetrazioneLavoroDipendente { get; set; }
		public Nullable<bool> swDetrazioneCarichiFamiliari { get; set; }

        public virtual autorizzazionicig autorizzazionicig { get; set; }
        public virtual cedolinieventicalcoli cedolinieventicalcoli { get; set; }
    }
}
