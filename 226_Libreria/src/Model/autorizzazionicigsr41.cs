/*
 * Holds one worker row of an authorisation's sr41 data: identity, employment dates, payment
 * details and pay figures. It also carries credit flags and hours for up to six weeks, deduction
 * flags and a reference back to the header.
 */
using System;
using System.Windows.Controls;
using System.Xml.Serialization;
using System.Linq.Expressions;
using Libreria;

namespace Libreria.Model
{
    public class autorizzazionicigsr41
    {
		public int Id { get; set; }
		public int IdAutorizzazioniCig { get; set; }
		public string CodiceFiscale { get; set; }
		public string Qualifica { get; set; }
		public Nullable<System.DateTime> DataAssunzione { get; set; }
		public Nullable<System.DateTime> DataLicenziamento { get; set; }
		public Nullable<int> CodiceSindacato { get; set; }
		public Nullable<int> StatoCivile { get; set; }
		public Nullable<bool> TitolarePensione { get; set; }
		public string IBAN { get; set; }
		/// <summary>
		/// Each week from 1 to 6 has a pair, a nullable flag and nullable hours, so a row covers at
		/// most six weeks. An unused week can stay null rather than false or zero.
		/// </summary>
		public Nullable<bool> AccreditoSettimana1 { get; set; }
		public Nullable<decimal> OreSettimana1 { get; set; }
		public Nullable<bool> AccreditoSettimana2 { get; set; }
		public Nullable<decimal> OreSettimana2 { get; set; }
		public Nullable<bool> AccreditoSettimana3 { get; set; }
		public Nullable<decimal> OreSettimana3 { get; set; }
		public Nullable<bool> AccreditoSettimana4 { get; set; }
		public Nullable<decimal> OreSettimana4 { get; set; }
		public Nullable<bool> AccreditoSettimana5 { get; set; }
		public Nullable<decimal> OreSettimana5 { get; set; }
		public Nullable<bool> AccreditoSettimana6 { get; set; }
		public Nullable<decimal> OreSettimana6 { get; set; }
		/// <summary>
		/// Hourly and monthly pay are both optional decimals, and neither is derived from the other
		/// here.
		/// </summary>
		public Nullable<decimal> RetribuzioneOraria { get; set; }
		public Nullable<decimal> RetribuzioneMensile { get; set; }
		public Nullable<decimal> ImportoANF { get; set; }
		public Nullable<decimal> TrattenutaPensionati { get; set; }
		public Nullable<bool> LSU { get; set; }
		public Nullable<bool> DetrazioniFiscali { get; set; }
		public string CodiceOrario { get; set; }
		/// <summary>
		/// GiorniDetrazioni is a nullable int held apart from the DetrazioniFiscali flag, so either
		/// can be set without the other.
		/// </summary>
		public Nullable<int> GiorniDetrazioni { get; set; }
		/// <summary>
		/// Nullable here, while the parent's Tipo is a string and bridator Anno and Mese are short and
		/// byte.
		/// </summary>
		public Nullable<int> Tipo { get; set; }
		public Nullable<int> Anno { get; set; }
		public Nullable<int> Mese { get; set; }

        public virtual autorizzazionicig autorizzazionicig { get; set; }
    }
}
