/*
 * Row types of the occupancy statistics. The provider fills one DatiGiornalieri for each day of
 * the year, putting rooms or guests in Valore and capacity in Posti. StampaGiornaliera lays out
 * one month of those days in numbered columns, StampaComparazione sets a month of this year beside
 * the same month of the previous year, and StampaTipologie holds the monthly totals for each room
 * type. They are plain property bags with no change notification, so a value changed after binding
 * is not shown by itself.
 */
using System;

namespace StatisticheOccupazione.Model
{
	/// <summary>One day of the year: Valore is what is occupied (guests or rooms), Posti the capacity.</summary>
	public class DatiGiornalieri
	{
		public DateTime Giorno { get; set; }
		/// <summary>
		/// Starts at 0. ContaCamere adds to it with +=, so rooms from several bookings, and closed
		/// rooms added afterwards, accumulate; CaricaDatiPresenze assigns it instead of adding.
		/// </summary>
		public int Valore { get; set; }
		/// <summary>
		/// Set by Capacita to the rooms, or beds, whose validity dates include the day, or to 0
		/// when the day is closed and closed days are excluded.
		/// </summary>
		public int Posti { get; set; }
	}

	/// <summary>One month of the daily table: a Valore, Posti and Percentuale column for each day.</summary>
	public class StampaGiornaliera
	{
		public int Mese { get; set; }
		public int TotaleValore { get; set; }
		public int TotalePosti { get; set; }
		public int GiorniApertura { get; set; }
		public decimal MediaValore { get; set; }
		public decimal TotalePercentuale { get; set; }
		/// <summary>
		/// Columns 01 to 31 are the days of the month. In a shorter month the columns past its end
		/// keep their default of 0; in a 28-day February, for example, Valore29 to Valore31 stay 0.
		/// </summary>
		public int Valore01 { get; set; }
		public int Valore02 { get; set; }
		public int Valore03 { get; set; }
		public int Valore04 { get; set; }
		public int Valore05 { get; set; }
		public int Valore06 { get; set; }
		public int Valore07 { get; set; }
		public int Valore08 { get; set; }
		public int Valore09 { get; set; }
		public int Valore10 { get; set; }
		public int Valore11 { get; set; }
		public int Valore12 { get; set; }
		public int Valore13 { get; set; }
		public int Valore14 { get; set; }
		public int Valore15 { get; set; }
		public int Valore16 { get; set; }
		public int Valore17 { get; set; }
		public int Valore18 { get; set; }
		public int Valore19 { get; set; }
		public int Valore20 { get; set; }
		public int Valore21 { get; set; }
		public int Valore22 { get; set; }
		public int Valore23 { get; set; }
		public int Valore24 { get; set; }
		public int Valore25 { get; set; }
		public int Valore26 { get; set; }
		public int Valore27 { get; set; }
		public int Valore28 { get; set; }
		public int Valore29 { get; set; }
		public int Valore30 { get; set; }
		public int Valore31 { get; set; }
		public int Posti01 { get; set; }
		public int Posti02 { get; set; }
		public int Posti03 { get; set; }
		public int Posti04 { get; set; }
		public int Posti05 { get; set; }
		public int Posti06 { get; set; }
		public int Posti07 { get; set; }
		public int Posti08 { get; set; }
		public int Posti09 { get; set; }
		public int Posti10 { get; set; }
		public int Posti11 { get; set; }
		public int Posti12 { get; set; }
		public int Posti13 { get; set; }
		public int Posti14 { get; set; }
		public int Posti15 { get; set; }
		public int Posti16 { get; set; }
		public int Posti17 { get; set; }
		public int Posti18 { get; set; }
		public int Posti19 { get; set; }
		public int Posti20 { get; set; }
		public int Posti21 { get; set; }
		public int Posti22 { get; set; }
		public int Posti23 { get; set; }
		public int Posti24 { get; set; }
		public int Posti25 { get; set; }
		public int Posti26 { get; set; }
		public int Posti27 { get; set; }
		public int Posti28 { get; set; }
		public int Posti29 { get; set; }
		public int Posti30 { get; set; }
		public int Posti31 { get; set; }
		public decimal Percentuale01 { get; set; }
		public decimal Percentuale02 { get; set; }
		public decimal Percentuale03 { get; set; }
		public decimal Percentuale04 { get; set; }
		public decimal Percentuale05 { get; set; }
		public decimal Percentuale06 { get; set; }
		public decimal Percentuale07 { get; set; }
		public decimal Percentuale08 { get; set; }
		public decimal Percentuale09 { get; set; }
		public decimal Percentuale10 { get; set; }
		public decimal Percentuale11 { get; set; }
		public decimal Percentuale12 { get; set; }
		public decimal Percentuale13 { get; set; }
		public decimal Percentuale14 { get; set; }
		public decimal Percentuale15 { get; set; }
		public decimal Percentuale16 { get; set; }
		public decimal Percentuale17 { get; set; }
		public decimal Percentuale18 { get; set; }
		public decimal Percentuale19 { get; set; }
		public decimal Percentuale20 { get; set; }
		public decimal Percentuale21 { get; set; }
		public decimal Percentuale22 { get; set; }
		public decimal Percentuale23 { get; set; }
		public decimal Percentuale24 { get; set; }
		public decimal Percentuale25 { get; set; }
		public decimal Percentuale26 { get; set; }
		public decimal Percentuale27 { get; set; }
		public decimal Percentuale28 { get; set; }
		public decimal Percentuale29 { get; set; }
		public decimal Percentuale30 { get; set; }
		public decimal Percentuale31 { get; set; }
	}

	/// <summary>One month of the comparison chart: current year (AC) against the previous one (AP).</summary>
	public class StampaComparazione
	{
		public int Mese { get; set; }
		public int ValoreAC { get; set; }
		public int PostiAC { get; set; }
		public decimal PercentualeAC { get; set; }
		public int ValoreAP { get; set; }
		public int PostiAP { get; set; }
		public decimal PercentualeAP { get; set; }
	}

	/// <summary>One room type in one month of the type table.</summary>
	public class StampaTipologie
	{
		public string Tipologia { get; set; }
		public int Mese { get; set; }
		/// <summary>
		/// Sum of the month's daily Valore: 30 days with 2 rooms held each give 60.
		/// </summary>
		public int Valore { get; set; }
		public int Posti { get; set; }
		/// <summary>
		/// Valore times 100 divided by Posti, rounded to 2 decimals, so 60 over 90 gives 66.67. It
		/// stays 0 when Posti is 0, so a fully closed month shows no percentage.
		/// </summary>
		public decimal Percentuale { get; set; }
	}

	/// <summary>
	/// Holds only Id, Codice and Descrizione of a room type. CaricaTipologie orders them by Ordine
	/// and then Codice, and Codice is the key the provider uses to filter rooms and bookings.
	/// </summary>
	public class Tipologierisorse
	{
		public int Id { get; set; }
		public string Codice { get; set; }
		public string Descrizione { get; set; }
	}
}
