/*
 * Holds one payslip as a flat record of auto-properties, with no logic beyond the empty
 * constructor. The properties fall into blocks: company and work place header, period, employee
 * details, a day-by-day attendance grid, numbered pay lines, family allowance, social
 * contributions, tax, and closing totals and notes. Repeated data is spread over numbered
 * properties rather than collections, so code that fills or reads a slot does so by name, for
 * example Valore05 or RigoPresenza3_12. No total is computed from its parts here, so each stored
 * figure is only as consistent as whoever sets it.
 */
using Libreria;
using LibreriaPaghe;
using System;

namespace CalcoloCedolini.Model
{
	/// <summary>
	/// Classe create per raccogliere i dati dell'elaborazione del cedolino
	/// </summary>
	public class CedolinoTampone : ZENRELORModel
	{
		#region Properties

		/// <summary>
		/// These three identity fields are non-nullable ints, so a fresh instance reads 0 for each.
		/// A zero therefore can't be told apart from a value that was never assigned.
		/// </summary>
		public int CodiceAzienda { get; set; }
		public int CodiceAttivita { get; set; }
		public int IdCedolino { get; set; }

		/// <summary>
		/// Company and work place details are kept as separate address and locality pairs, so one
		/// record can carry two different addresses. All of them are plain strings, with no
		/// trimming or length check applied here.
		/// </summary>
		public string RagionprineVane { get; set; }
		public string IndirizzoAzienda { get; set; }
		public string DescrizioneSedeLavoro { get; set; }
		public string IndirizzoSedeLavoro { get; set; }
		public string LocalitaAzienda { get; set; }
		public string LocalitaSedeLavoro { get; set; }
		public string PosizioneInail { get; set; }
		public string MatricolaInps { get; set; }
		public string CodiceFiscaleAzienda { get; set; }

		/// <summary>
		/// The period is split into month text and a numeric year. No month number is held, so
		/// nothing in this class can sort or compare records by month.
		/// </summary>
		public string DescrizioneMese { get; set; }
		public int Anno { get; set; }

		/// <summary>
		/// Most employee fields are nullable, so null can mark a value that was not supplied,
		/// distinct from 0 or an empty string. Matricola is int? here, unlike the non-nullable
		/// company codes above.
		/// </summary>
		public string Nome { get; set; }
		public int? Matricola { get; set; }
		public string DescrizioneCentroCosto { get; set; }
		public string Mansioni { get; set; }
		public string CodiceFiscale { get; set; }
		public string TipoAssunzione { get; set; }
		public string DescrizioneQualifica { get; set; }
		public string Livello { get; set; }
		/// <summary>
		/// PercentualePt is a nullable decimal with no range check, so the class does not fix
		/// whether a half-time share is held as 50 or as 0.5.
		/// </summary>
		public decimal? PercentualePt { get; set; }
		public int? NumeroScatti { get; set; }
		/// <summary>
		/// Coniugexdetr is text, while Figlixdetr and Altrexdetr are nullable ints. Code that reads
		/// these three together must handle the different types.
		/// </summary>
		public string Coniugexdetr { get; set; }
		public int? Figlixdetr { get; set; }
		public int? Altrexdetr { get; set; }
		/// <summary>
		/// All four dates are DateTime?, so null stays distinct from any real date. Readers must
		/// handle null before formatting or comparing them.
		/// </summary>
		public DateTime? DataNascita { get; set; }
		public DateTime? DataAssunzione { get; set; }
		public DateTime? DataLicenziamento { get; set; }
		public DateTime? DataProssimoScatto { get; set; }
		/// <summary>
		/// These counters are int?, so only whole numbers fit. An hour figure such as 7.5 can't be
		/// stored in OreLavorate without first being rounded or truncated by the caller.
		/// </summary>
		public int? GiorniRetribuiti { get; set; }
		public int? SettimaneRetribuite { get; set; }
		public int? OreLavorate { get; set; }
		public int? GiorniLavorati { get; set; }
		public int? SettimaneLavorate { get; set; }
		/// <summary>
		/// Leave and permit types are text labels. The four balances are decimal?, so fractional
		/// amounts such as 1.5 fit, and their unit is not fixed by this class.
		/// </summary>
		public string TipoFerie { get; set; }
		public string TipoPermessi { get; set; }
		public decimal? FerieGodute { get; set; }
		public decimal? FerieResidue { get; set; }
		public decimal? PermessiGoduti { get; set; }
		public decimal? PermessiResidui { get; set; }
		/// <summary>
		/// DescrizioneValore01 to 17 pair with Valore01 to 17 by the same suffix; for example, the
		/// caption in DescrizioneValore03 belongs to Valore03. Adding an eighteenth pair means
		/// adding both properties and every place that sets or reads them by name.
		/// </summary>
		public string DescrizioneValore01 { get; set; }
		public string DescrizioneValore02 { get; set; }
		public string DescrizioneValore03 { get; set; }
		public string DescrizioneValore04 { get; set; }
		public string DescrizioneValore05 { get; set; }
		public string DescrizioneValore06 { get; set; }
		public string DescrizioneValore07 { get; set; }
		public string DescrizioneValore08 { get; set; }
		public string DescrizioneValore09 { get; set; }
		public string DescrizioneValore10 { get; set; }
		public string DescrizioneValore11 { get; set; }
		public string DescrizioneValore12 { get; set; }
		public string DescrizioneValore13 { get; set; }
		public string DescrizioneValore14 { get; set; }
		public string DescrizioneValore15 { get; set; }
		public string DescrizioneValore16 { get; set; }
		public string DescrizioneValore17 { get; set; }
		/// <summary>
		/// The seventeen values are nullable decimals, so an unused slot can stay null rather than
		/// showing 0.
		/// </summary>
		public decimal? Valore01 { get; set; }
		public decimal? Valore02 { get; set; }
		public decimal? Valore03 { get; set; }
		public decimal? Valore04 { get; set; }
		public decimal? Valore05 { get; set; }
		public decimal? Valore06 { get; set; }
		public decimal? Valore07 { get; set; }
		public decimal? Valore08 { get; set; }
		public decimal? Valore09 { get; set; }
		public decimal? Valore10 { get; set; }
		public decimal? Valore11 { get; set; }
		public decimal? Valore12 { get; set; }
		public decimal? Valore13 { get; set; }
		public decimal? Valore14 { get; set; }
		public decimal? Valore15 { get; set; }
		public decimal? Valore16 { get; set; }
		public decimal? Valore17 { get; set; }
		/// <summary>
		/// TotaleRetribuzione is stored in its own right and is not summed from Valore01 to 17. If
		/// a Valore changes, the total does not follow.
		/// </summary>
		public decimal? TotaleRetribuzione { get; set; }
		/// <summary>
		/// The attendance grid is four rows of 31 string slots each, 124 properties, named
		/// row_slot. To set row 2, slot 15, assign RigoPresenza2_15. Slots that are never assigned
		/// stay null.
		/// </summary>
		public string RigoPresenza1_01 { get; set; }
		public string RigoPresenza1_02 { get; set; }
		public string RigoPresenza1_03 { get; set; }
		public string RigoPresenza1_04 { get; set; }
		public string RigoPresenza1_05 { get; set; }
		public string RigoPresenza1_06 { get; set; }
		public string RigoPresenza1_07 { get; set; }
		public string RigoPresenza1_08 { get; set; }
		public string RigoPresenza1_09 { get; set; }
		public string RigoPresenza1_10 { get; set; }
		public string RigoPresenza1_11 { get; set; }
		public string RigoPresenza1_12 { get; set; }
		public string RigoPresenza1_13 { get; set; }
		public string RigoPresenza1_14 { get; set; }
		public string RigoPresenza1_15 { get; set; }
		public string RigoPresenza1_16 { get; set; }
		public string RigoPresenza1_17 { get; set; }
		public string RigoPresenza1_18 { get; set; }
		public string RigoPresenza1_19 { get; set; }
		public string RigoPresenza1_20 { get; set; }
		public string RigoPresenza1_21 { get; set; }
		public string RigoPresenza1_22 { get; set; }
		public string RigoPresenza1_23 { get; set; }
		public string RigoPresenza1_24 { get; set; }
		public string RigoPresenza1_25 { get; set; }
		public string RigoPresenza1_26 { get; set; }
		public string RigoPresenza1_27 { get; set; }
		public string RigoPresenza1_28 { get; set; }
		public string RigoPresenza1_29 { get; set; }
		public string RigoPresenza1_30 { get; set; }
		public string RigoPresenza1_31 { get; set; }
		/// <summary>
		/// Row 2 begins here. Rows 2, 3 and 4 each have a matching OrePresenza row further down;
		/// row 1 does not.
		/// </summary>
		public string RigoPresenza2_01 { get; set; }
		public string RigoPresenza2_02 { get; set; }
		public string RigoPresenza2_03 { get; set; }
		public string RigoPresenza2_04 { get; set; }
		public string RigoPresenza2_05 { get; set; }
		public string RigoPresenza2_06 { get; set; }
		public string RigoPresenza2_07 { get; set; }
		public string RigoPresenza2_08 { get; set; }
		public string RigoPresenza2_09 { get; set; }
		public string RigoPresenza2_10 { get; set; }
		public string RigoPresenza2_11 { get; set; }
		public string RigoPresenza2_12 { get; set; }
		public string RigoPresenza2_13 { get; set; }
		public string RigoPresenza2_14 { get; set; }
		public string RigoPresenza2_15 { get; set; }
		public string RigoPresenza2_16 { get; set; }
		public string RigoPresenza2_17 { get; set; }
		public string RigoPresenza2_18 { get; set; }
		public string RigoPresenza2_19 { get; set; }
		public string RigoPresenza2_20 { get; set; }
		public string RigoPresenza2_21 { get; set; }
		public string RigoPresenza2_22 { get; set; }
		public string RigoPresenza2_23 { get; set; }
		public string RigoPresenza2_24 { get; set; }
		public string RigoPresenza2_25 { get; set; }
		public string RigoPresenza2_26 { get; set; }
		public string RigoPresenza2_27 { get; set; }
		public string RigoPresenza2_28 { get; set; }
		public string RigoPresenza2_29 { get; set; }
		public string RigoPresenza2_30 { get; set; }
		public string RigoPresenza2_31 { get; set; }
		/// <summary>
		/// Row 3 uses the same 01 to 31 slots as the other rows, so a given suffix lines up across
		/// all four rows.
		/// </summary>
		public string RigoPresenza3_01 { get; set; }
		public string RigoPresenza3_02 { get; set; }
		public string RigoPresenza3_03 { get; set; }
		public string RigoPresenza3_04 { get; set; }
		public string RigoPresenza3_05 { get; set; }
		public string RigoPresenza3_06 { get; set; }
		public string RigoPresenza3_07 { get; set; }
		public string RigoPresenza3_08 { get; set; }
		public string RigoPresenza3_09 { get; set; }
		public string RigoPresenza3_10 { get; set; }
		public string RigoPresenza3_11 { get; set; }
		public string RigoPresenza3_12 { get; set; }
		public string RigoPresenza3_13 { get; set; }
		public string RigoPresenza3_14 { get; set; }
		public string RigoPresenza3_15 { get; set; }
		public string RigoPresenza3_16 { get; set; }
		public string RigoPresenza3_17 { get; set; }
		public string RigoPresenza3_18 { get; set; }
		public string RigoPresenza3_19 { get; set; }
		public string RigoPresenza3_20 { get; set; }
		public string RigoPresenza3_21 { get; set; }
		public string RigoPresenza3_22 { get; set; }
		public string RigoPresenza3_23 { get; set; }
		public string RigoPresenza3_24 { get; set; }
		public string RigoPresenza3_25 { get; set; }
		public string RigoPresenza3_26 { get; set; }
		public string RigoPresenza3_27 { get; set; }
		public string RigoPresenza3_28 { get; set; }
		public string RigoPresenza3_29 { get; set; }
		public string RigoPresenza3_30 { get; set; }
		public string RigoPresenza3_31 { get; set; }
		/// <summary>
		/// Row 4 is the last attendance row. Its 31 slots pair by suffix with OrePresenza4_01 to
		/// 31.
		/// </summary>
		public string RigoPresenza4_01 { get; set; }
		public string RigoPresenza4_02 { get; set; }
		public string RigoPresenza4_03 { get; set; }
		public string RigoPresenza4_04 { get; set; }
		public string RigoPresenza4_05 { get; set; }
		public string RigoPresenza4_06 { get; set; }
		public string RigoPresenza4_07 { get; set; }
		public string RigoPresenza4_08 { get; set; }
		public string RigoPresenza4_09 { get; set; }
		public string RigoPresenza4_10 { get; set; }
		public string RigoPresenza4_11 { get; set; }
		public string RigoPresenza4_12 { get; set; }
		public string RigoPresenza4_13 { get; set; }
		public string RigoPresenza4_14 { get; set; }
		public string RigoPresenza4_15 { get; set; }
		public string RigoPresenza4_16 { get; set; }
		public string RigoPresenza4_17 { get; set; }
		public string RigoPresenza4_18 { get; set; }
		public string RigoPresenza4_19 { get; set; }
		public string RigoPresenza4_20 { get; set; }
		public string RigoPresenza4_21 { get; set; }
		public string RigoPresenza4_22 { get; set; }
		public string RigoPresenza4_23 { get; set; }
		public string RigoPresenza4_24 { get; set; }
		public string RigoPresenza4_25 { get; set; }
		public string RigoPresenza4_26 { get; set; }
		public string RigoPresenza4_27 { get; set; }
		public string RigoPresenza4_28 { get; set; }
		public string RigoPresenza4_29 { get; set; }
		public string RigoPresenza4_30 { get; set; }
		public string RigoPresenza4_31 { get; set; }

		/// <summary>
		/// The hour rows exist for grid rows 2, 3 and 4 only, 93 properties in all. OrePresenza2_15
		/// sits beside RigoPresenza2_15. Hours are stored as strings, so their format is whatever
		/// the filler writes, and no parsing or check happens here.
		/// </summary>
		public string OrePresenza2_01 { get; set; }
		public string OrePresenza2_02 { get; set; }
		public string OrePresenza2_03 { get; set; }
		public string OrePresenza2_04 { get; set; }
		public string OrePresenza2_05 { get; set; }
		public string OrePresenza2_06 { get; set; }
		public string OrePresenza2_07 { get; set; }
		public string OrePresenza2_08 { get; set; }
		public string OrePresenza2_09 { get; set; }
		public string OrePresenza2_10 { get; set; }
		public string OrePresenza2_11 { get; set; }
		public string OrePresenza2_12 { get; set; }
		public string OrePresenza2_13 { get; set; }
		public string OrePresenza2_14 { get; set; }
		public string OrePresenza2_15 { get; set; }
		public string OrePresenza2_16 { get; set; }
		public string OrePresenza2_17 { get; set; }
		public string OrePresenza2_18 { get; set; }
		public string OrePresenza2_19 { get; set; }
		public string OrePresenza2_20 { get; set; }
		public string OrePresenza2_21 { get; set; }
		public string OrePresenza2_22 { get; set; }
		public string OrePresenza2_23 { get; set; }
		public string OrePresenza2_24 { get; set; }
		public string OrePresenza2_25 { get; set; }
		public string OrePresenza2_26 { get; set; }
		public string OrePresenza2_27 { get; set; }
		public string OrePresenza2_28 { get; set; }
		public string OrePresenza2_29 { get; set; }
		public string OrePresenza2_30 { get; set; }
		public string OrePresenza2_31 { get; set; }
		/// <summary>
		/// Hour row 3 follows the same suffix scheme and lines up with RigoPresenza3_01 to 31.
		/// </summary>
		public string OrePresenza3_01 { get; set; }
		public string OrePresenza3_02 { get; set; }
		public string OrePresenza3_03 { get; set; }
		public string OrePresenza3_04 { get; set; }
		public string OrePresenza3_05 { get; set; }
		public string OrePresenza3_06 { get; set; }
		public string OrePresenza3_07 { get; set; }
		public string OrePresenza3_08 { get; set; }
		public string OrePresenza3_09 { get; set; }
		public string OrePresenza3_10 { get; set; }
		public string OrePresenza3_11 { get; set; }
		public string OrePresenza3_12 { get; set; }
		public string OrePresenza3_13 { get; set; }
		public string OrePresenza3_14 { get; set; }
		public string OrePresenza3_15 { get; set; }
		public string OrePresenza3_16 { get; set; }
		public string OrePresenza3_17 { get; set; }
		public string OrePresenza3_18 { get; set; }
		public string OrePresenza3_19 { get; set; }
		public string OrePresenza3_20 { get; set; }
		public string OrePresenza3_21 { get; set; }
		public string OrePresenza3_22 { get; set; }
		public string OrePresenza3_23 { get; set; }
		public string OrePresenza3_24 { get; set; }
		public string OrePresenza3_25 { get; set; }
		public string OrePresenza3_26 { get; set; }
		public string OrePresenza3_27 { get; set; }
		public string OrePresenza3_28 { get; set; }
		public string OrePresenza3_29 { get; set; }
		public string OrePresenza3_30 { get; set; }
		public string OrePresenza3_31 { get; set; }
		/// <summary>
		/// Hour row 4 lines up with RigoPresenza4_01 to 31, and it is the last hour row.
		/// </summary>
		public string OrePresenza4_01 { get; set; }
		public string OrePresenza4_02 { get; set; }
		public string OrePresenza4_03 { get; set; }
		public string OrePresenza4_04 { get; set; }
		public string OrePresenza4_05 { get; set; }
		public string OrePresenza4_06 { get; set; }
		public string OrePresenza4_07 { get; set; }
		public string OrePresenza4_08 { get; set; }
		public string OrePresenza4_09 { get; set; }
		public string OrePresenza4_10 { get; set; }
		public string OrePresenza4_11 { get; set; }
		public string OrePresenza4_12 { get; set; }
		public string OrePresenza4_13 { get; set; }
		public string OrePresenza4_14 { get; set; }
		public string OrePresenza4_15 { get; set; }
		public string OrePresenza4_16 { get; set; }
		public string OrePresenza4_17 { get; set; }
		public string OrePresenza4_18 { get; set; }
		public string OrePresenza4_19 { get; set; }
		public string OrePresenza4_20 { get; set; }
		public string OrePresenza4_21 { get; set; }
		public string OrePresenza4_22 { get; set; }
		public string OrePresenza4_23 { get; set; }
		public string OrePresenza4_24 { get; set; }
		public string OrePresenza4_25 { get; set; }
		public string OrePresenza4_26 { get; set; }
		public string OrePresenza4_27 { get; set; }
		public string OrePresenza4_28 { get; set; }
		public string OrePresenza4_29 { get; set; }
		public string OrePresenza4_30 { get; set; }
		public string OrePresenza4_31 { get; set; }


		/// <summary>
		/// The two legend strings are free text, and no property name ties either one to a
		/// particular grid row.
		/// </summary>
		public string Legenda1 { get; set; }
		public string Legenda2 { get; set; }

		public string Tipo01 { get; set; }
		public string Tipo02 { get; set; }
		public string Tipo03 { get; set; }
		public string Tipo04 { get; set; }
		public string Tipo05 { get; set; }
		public string Tipo06 { get; set; }
		public string Tipo07 { get; set; }
		public string Tipo08 { get; set; }
		public string Tipo09 { get; set; }
		public string Tipo10 { get; set; }
		public string Tipo11 { get; set; }
		public string Tipo12 { get; set; }
		public string Tipo13 { get; set; }
		public string Tipo14 { get; set; }
		public string Tipo15 { get; set; }
		public string Tipo16 { get; set; }
		public string Tipo17 { get; set; }
		public string Tipo18 { get; set; }
		public string Tipo19 { get; set; }
		public string Tipo20 { get; set; }
		public string Tipo21 { get; set; }
		public string Tipo22 { get; set; }

		/// <summary>
		/// Line codes are short?, which holds values from -32768 to 32767. An int must be cast to
		/// fit, and an unchecked cast wraps: (short)40000 becomes -25536.
		/// </summary>
		public short? Codice01 { get; set; }
		public short? Codice02 { get; set; }
		public short? Codice03 { get; set; }
		public short? Codice04 { get; set; }
		public short? Codice05 { get; set; }
		public short? Codice06 { get; set; }
		public short? Codice07 { get; set; }
		public short? Codice08 { get; set; }
		public short? Codice09 { get; set; }
		public short? Codice10 { get; set; }
		public short? Codice11 { get; set; }
		public short? Codice12 { get; set; }
		public short? Codice13 { get; set; }
		public short? Codice14 { get; set; }
		public short? Codice15 { get; set; }
		public short? Codice16 { get; set; }
		public short? Codice17 { get; set; }
		public short? Codice18 { get; set; }
		public short? Codice19 { get; set; }
		public short? Codice20 { get; set; }
		public short? Codice21 { get; set; }
		public short? Codice22 { get; set; }

		/// <summary>
		/// Each line's text sits in the Descrizione property with the same suffix as its code and
		/// type.
		/// </summary>
		public string Descrizione01 { get; set; }
		public string Descrizione02 { get; set; }
		public string Descrizione03 { get; set; }
		public string Descrizione04 { get; set; }
		public string Descrizione05 { get; set; }
		public string Descrizione06 { get; set; }
		public string Descrizione07 { get; set; }
		public string Descrizione08 { get; set; }
		public string Descrizione09 { get; set; }
		public string Descrizione10 { get; set; }
		public string Descrizione11 { get; set; }
		public string Descrizione12 { get; set; }
		public string Descrizione13 { get; set; }
		public string Descrizione14 { get; set; }
		public string Descrizione15 { get; set; }
		public string Descrizione16 { get; set; }
		public string Descrizione17 { get; set; }
		public string Descrizione18 { get; set; }
		public string Descrizione19 { get; set; }
		public string Descrizione20 { get; set; }
		public string Descrizione21 { get; set; }
		public string Descrizione22 { get; set; }

		/// <summary>
		/// The DatoBase and Trattenuta properties below are not declared in numeric order. Each
		/// value is still tied to the line by bridator name suffix, not by where it is declared.
		/// </summary>
		public decimal? DatoBase01 { get; set; }
		public decimal? DatoBase02 { get; set; }
		public decimal? DatoBase03 { get; set; }
		public decimal? DatoBase04 { get; set; }
		public decimal? DatoBase05 { get; set; }
		public decimal? DatoBase06 { get; set; }
		public decimal? DatoBase07 { get; set; }
		public decimal? DatoBase08 { get; set; }
		public decimal? DatoBase09 { get; set; }
		public decimal? DatoBase10 { get; set; }
		public decimal? DatoBase11 { get; set; }
		public decimal? DatoBase12 { get; set; }
		public decimal? DatoBase13 { get; set; }
		public decimal? DatoBase14 { get; set; }
		public decimal? DatoBase15 { get; set; }
		public decimal? DatoBase19 { get; set; }
		public decimal? DatoBase18 { get; set; }
		public decimal? DatoBase17 { get; set; }
		public decimal? DatoBase16 { get; set; }
		public decimal? DatoBase20 { get; set; }
		public decimal? DatoBase21 { get; set; }
		public decimal? DatoBase22 { get; set; }
		/// <summary>
		/// Multipliers are nullable decimals per line. Nothing here multiplies them against
		/// DatoBase or writes a result anywhere.
		/// </summary>
		public decimal? Moltiplicatore01 { get; set; }
		public decimal? Moltiplicatore02 { get; set; }
		public decimal? Moltiplicatore03 { get; set; }
		public decimal? Moltiplicatore04 { get; set; }
		public decimal? Moltiplicatore05 { get; set; }
		public decimal? Moltiplicatore06 { get; set; }
		public decimal? Moltiplicatore07 { get; set; }
		public decimal? Moltiplicatore08 { get; set; }
		public decimal? Moltiplicatore09 { get; set; }
		public decimal? Moltiplicatore10 { get; set; }
		public decimal? Moltiplicatore11 { get; set; }
		public decimal? Moltiplicatore12 { get; set; }
		public decimal? Moltiplicatore13 { get; set; }
		public decimal? Moltiplicatore14 { get; set; }
		public decimal? Moltiplicatore15 { get; set; }
		public decimal? Moltiplicatore16 { get; set; }
		public decimal? Moltiplicatore17 { get; set; }
		public decimal? Moltiplicatore18 { get; set; }
		public decimal? Moltiplicatore19 { get; set; }
		public decimal? Moltiplicatore20 { get; set; }
		public decimal? Moltiplicatore21 { get; set; }
		public decimal? Moltiplicatore22 { get; set; }
		/// <summary>
		/// Deductions and earnings are separate columns per line. The class does not stop a single
		/// line from having both Trattenuta and Competenza set.
		/// </summary>
		public decimal? Trattenuta01 { get; set; }
		public decimal? Trattenuta02 { get; set; }
		public decimal? Trattenuta03 { get; set; }
		public decimal? Trattenuta04 { get; set; }
		public decimal? Trattenuta05 { get; set; }
		public decimal? Trattenuta06 { get; set; }
		public decimal? Trattenuta07 { get; set; }
		public decimal? Trattenuta08 { get; set; }
		public decimal? Trattenuta09 { get; set; }
		public decimal? Trattenuta10 { get; set; }
		public decimal? Trattenuta11 { get; set; }
		public decimal? Trattenuta12 { get; set; }
		public decimal? Trattenuta14 { get; set; }
		public decimal? Trattenuta13 { get; set; }
		public decimal? Trattenuta15 { get; set; }
		public decimal? Trattenuta16 { get; set; }
		public decimal? Trattenuta17 { get; set; }
		public decimal? Trattenuta18 { get; set; }
		public decimal? Trattenuta19 { get; set; }
		public decimal? Trattenuta20 { get; set; }
		public decimal? Trattenuta21 { get; set; }
		public decimal? Trattenuta22 { get; set; }
		/// <summary>
		/// Competenza01 to 22 complete the seven-property set for each line. Nothing in this class
		/// adds them up into TotaleCompetenze.
		/// </summary>
		public decimal? Competenza01 { get; set; }
		public decimal? Competenza02 { get; set; }
		public decimal? Competenza03 { get; set; }
		public decimal? Competenza04 { get; set; }
		public decimal? Competenza05 { get; set; }
		public decimal? Competenza06 { get; set; }
		public decimal? Competenza07 { get; set; }
		public decimal? Competenza08 { get; set; }
		public decimal? Competenza09 { get; set; }
		public decimal? Competenza10 { get; set; }
		public decimal? Competenza11 { get; set; }
		public decimal? Competenza12 { get; set; }
		public decimal? Competenza13 { get; set; }
		public decimal? Competenza14 { get; set; }
		public decimal? Competenza15 { get; set; }
		public decimal? Competenza16 { get; set; }
		public decimal? Competenza17 { get; set; }
		public decimal? Competenza18 { get; set; }
		public decimal? Competenza19 { get; set; }
		public decimal? Competenza20 { get; set; }
		public decimal? Competenza21 { get; set; }
		public decimal? Competenza22 { get; set; }

		/// <summary>
		/// The family allowance block keeps current, arrears and recovered amounts apart, together
		/// with AnfTotale. The total is stored as bridator own value and is not recomputed here, so
		/// whoever fills the parts must fill the total to match.
		/// </summary>
		public decimal? RedditoAnf { get; set; }
		/// <summary>
		/// NucleoAnf and GiorniAssegni are decimals rather than ints, and TabellaAnf is the only
		/// text field in this block.
		/// </summary>
		public decimal? NucleoAnf { get; set; }
		public decimal? MaggiorazioneAssegni { get; set; }
		public decimal? GiorniAssegni { get; set; }
		public decimal? AnfCorrenti { get; set; }
		public string TabellaAnf { get; set; }
		public decimal? AnfArretrati { get; set; }
		public decimal? AnfRecuperi { get; set; }
		public decimal? AnfTotale { get; set; }

		/// <summary>
		/// Five body descriptions, numbered 2 to 6, match by number the contribution slots declared
		/// below.
		/// </summary>
		public string DescrizioneEnte2 { get; set; }
		public string DescrizioneEnte3 { get; set; }
		public string DescrizioneEnte4 { get; set; }
		public string DescrizioneEnte5 { get; set; }
		public string DescrizioneEnte6 { get; set; }
		/// <summary>
		/// Social contributions use numbered pairs. ImponibilprineVane1 to 6 are paired with
		/// RitenutprineVani1 to 6 by the same number. DescrizioneEnte exists only for 2 to 6, so
		/// slot 1 has no description held in this class. The IVS additional base and withholding
		/// form a separate pair.
		/// </summary>
		public decimal? ImponibilprineVane1 { get; set; }
		public decimal? ImponibilprineVane2 { get; set; }
		public decimal? ImponibilprineVane3 { get; set; }
		public decimal? ImponibilprineVane4 { get; set; }
		public decimal? ImponibilprineVane5 { get; set; }
		public decimal? ImponibilprineVane6 { get; set; }
		/// <summary>
		/// The IVS additional base and withholding are single values outside the numbered 1 to 6
		/// series.
		/// </summary>
		public decimal? ImponibileIvsAggiuntivo { get; set; }
		public decimal? RitenutprineVani1 { get; set; }
		public decimal? RitenutprineVani2 { get; set; }
		public decimal? RitenutprineVani3 { get; set; }
		public decimal? RitenutprineVani4 { get; set; }
		public decimal? RitenutprineVani5 { get; set; }
		public decimal? RitenutprineVani6 { get; set; }
		public decimal? RitenuteIvsAggiuntivo { get; set; }
		/// <summary>
		/// TotaleContributi is stored as given and is not summed from RitenutprineVani1 to 6 or the
		/// IVS withholding.
		/// </summary>
		public decimal? TotaleContributi { get; set; }

		/// <summary>
		/// Monthly tax figures are held apart from the annual ones that follow. ImpostaNetta is not
		/// derived from ImpostaLorda and TotaleDetrazioni here, so changing one leaves the others
		/// as they were.
		/// </summary>
		public decimal? ImponibileFiscale { get; set; }
		public decimal? ImpostaLorda { get; set; }
		public decimal? TotaleDetrazioni { get; set; }
		public decimal? ImpostaNetta { get; set; }
		public decimal? ConguaglioCredito { get; set; }
		/// <summary>
		/// Annual figures mirror the monthly ones. TotaliDetrazioniAnnue uses a different spelling
		/// from TotaleDetrazioni, so name-based lookups must match each spelling exactly.
		/// </summary>
		public decimal? ImponibileFiscaleAnnuo { get; set; }
		public decimal? ImpostaLordaAnnua { get; set; }
		public decimal? TotaliDetrazioniAnnue { get; set; }
		public decimal? ImpostaNettaAnnua { get; set; }
		public decimal? ImpostaPagata { get; set; }
		public decimal? ImpostaArretrati { get; set; }
		/// <summary>
		/// Rates are nullable decimals with no fixed scale, so 23 and 0.23 are both accepted.
		/// </summary>
		public decimal? AliquotaArretrati { get; set; }
		public decimal? ImpostaAnticipi { get; set; }
		public decimal? AliquotaTfr { get; set; }
		public decimal? Abbattimento { get; set; }
		/// <summary>
		/// The three substitute tax amounts and TotaleImpostaSeparata are all stored independently;
		/// the total is not their sum in this code.
		/// </summary>
		public decimal? ImpostaSostitutivaPreavviso { get; set; }
		public decimal? ImpostaSostitutivaPremi { get; set; }
		public decimal? ImpostaSostitutivaMance { get; set; }
		public decimal? TotaleImpostaSeparata { get; set; }
		/// <summary>
		/// The split deductions sit beside TotaleDetrazioni but are not added into it here.
		/// </summary>
		public decimal? DetrazionePersonale { get; set; }
		public decimal? DetrazioneConiuge { get; set; }
		public decimal? DetrazioneFigli { get; set; }
		public decimal? DetrazioneAltri { get; set; }
		public decimal? DetrazioneOneri { get; set; }

		/// <summary>
		/// Union data is the union's name as text plus one withheld amount.
		/// </summary>
		public string NomeSindacato { get; set; }
		public decimal? RitenuteSindacali { get; set; }
		public decimal? RitenutaAcconto { get; set; }
		public decimal? TotaleAltreRitenute { get; set; }
		/// <summary>
		/// The closing totals and Netto are plain stored values. A change to any line, contribution
		/// or tax figure does not update them.
		/// </summary>
		public decimal? TotaleTrattenute { get; set; }
		public decimal? TotaleCompetenze { get; set; }
		/// <summary>
		/// Two rounding amounts are kept, one for the previous period and one for the current one,
		/// so both can appear on the same record.
		/// </summary>
		public decimal? ArrotondamentoPrecedente { get; set; }
		public decimal? ArrotondamentoAttuale { get; set; }
		public decimal? Netto { get; set; }
		/// <summary>
		/// These gross, accrual and foreign credit figures are independent nullable decimals with
		/// no link to the totals above.
		/// </summary>
		public decimal? EmolumentiLordi { get; set; }
		public decimal? AccantonamentoAzienda { get; set; }
		public decimal? AccantonamentoFondi { get; set; }
		public decimal? CreditoEstero { get; set; }
		/// <summary>
		/// The seniority date is held as text, already formatted, together with bridator own heading, so
		/// the heading can change along with what is shown.
		/// </summary>
		public string IntestazioneDataAnzianita { get; set; }
		public string DataAnzianita { get; set; }
		/// <summary>
		/// Both message fields are free text, and each is null unless it is set.
		/// </summary>
		public string Messaggio { get; set; }
		public string Messaggio2 { get; set; }
		/// <summary>
		/// The INAIL logo flag is a non-nullable bool, so it starts false and has no "not set"
		/// state.
		/// </summary>
		public bool CedolinoLogoInail { get; set; }
		/// <summary>
		/// The endorsement data is a nullable number, a nullable date and time, and an
		/// authorisation number held as text.
		/// </summary>
		public int? VidimazioneNumero { get; set; }
		public DateTime? VidimazioneDataOra { get; set; }
		public string VidimazioneNRAutorizzazione { get; set; }
		/// <summary>
		/// IntestazioneStudio is a single free-text heading.
		/// </summary>
		public string IntestazioneStudio { get; set; }
		/// <summary>
		/// NumeroPagina is a non-nullable int and starts at 0 unless it is assigned.
		/// </summary>
		public int NumeroPagina { get; set; }
		#endregion

		/// <summary>
		/// The empty parameterless constructor lets instances be built with object initialisers and
		/// by tools that require one. Every property starts at bridator default value: null, 0 or false.
		/// </summary>
		public CedolinoTampone() { }

	}
}
