/*
 * Holds one settings record as nullable fields, each exposed by a property whose setter stores the
 * value and then calls OnPropertyChanged, inherited from ZENRELORModel, with that property's name.
 * No setter validates, converts or compares the incoming value. Null or any other value is stored
 * as given, and the call follows every assignment, including one that repeats the current value.
 * The properties are independent: nothing here links one to another or needs them set in a
 * particular order.
 */
using Libreria;
using System;

namespace DatiModulo.Model
{
	/// <summary>
	/// Classe modello che rappresenta DGPRESENZE
	/// </summary>
	public class Dgpresenze : ZENRELORModel
	{
		/// <summary>
		/// Id is the only non-nullable field, so a new instance reports 0 until it is assigned,
		/// while every other field starts as null.
		/// </summary>
		private int id;
		private int? terminale;
		/// <summary>
		/// The bool? switches have three states (true, false, null), so callers that need a plain
		/// bool must decide how to treat null.
		/// </summary>
		private bool? swacquisizionemultifile;
		/// <summary>
		/// The int? code fields from here on accept any integer, including zero and negatives,
		/// because nothing in this class range-checks them.
		/// </summary>
		private int? codpresassenza;
		private int? codpresfestivitagoduta;
		private int? codpresfestivitanongoduta;
		private int? codpresfestivo;
		private int? codpresfestivodomenica;
		private int? codpresnotturno;
		private int? codpresnotturnofestivo;
		private int? codpresstraordinario;
		private int? codpresstraordinariosuccessivo;
		private int? codpresstraordinarionotturno;
		private int? codpresstraordinarionotturnosuccessivo;
		private int? codpresstraordinariosabato;
		private int? codpresstraordinariosabatosuccessivo;
		/// <summary>
		/// The TimeSpan? fields are stored unchecked, so a negative span or one past 24 hours is
		/// kept as given.
		/// </summary>
		private TimeSpan? orafinegiornata;
		private TimeSpan? oraingressotraslata;
		private TimeSpan? orelimitestraordinario;
		private int? codpreslimitestraordinario;
		private TimeSpan? orainizionotturnoconintervallo;
		/// <summary>
		/// The two string fields start as null; the length limits on their properties are declared
		/// by attribute only.
		/// </summary>
		private string tipoesportazione;
		private string percorsofile;
		private int? codpresperripososettimanale;
		private bool? swstatistichedecimali;
		private bool? swsabatostraordinario;
		private bool? swdomenicaordinario;
		private int? codpresstraordinariofestivo;
		private int? codpresstraordinariofestivonotturno;

		#region Proprietà
		public int Id
		{
			get { return id; }
			set {
				id = value;
				// The name passed to OnPropertyChanged is a literal string, so renaming a property
				// without updating its string makes the call report a name that no longer exists.
				OnPropertyChanged("Id");
			}
		}

		public int? Terminale
		{
			get { return terminale; }
			set {
				terminale = value;
				OnPropertyChanged("Terminale");
			}
		}

		public bool? swAcquisizioneMultiFile
		{
			get { return swacquisizionemultifile; }
			set {
				swacquisizionemultifile = value;
				// This string keeps the lowercase "sw" prefix exactly as the property is spelled;
				// the prefix is shared by every switch property.
				OnPropertyChanged("swAcquisizioneMultiFile");
			}
		}

		public int? CodPresAssenza
		{
			get { return codpresassenza; }
			set {
				codpresassenza = value;
				OnPropertyChanged("CodPresAssenza");
			}
		}

		public int? CodPresFestivitaGoduta
		{
			get { return codpresfestivitagoduta; }
			set {
				codpresfestivitagoduta = value;
				OnPropertyChanged("CodPresFestivitaGoduta");
			}
		}

		public int? CodPresFestivitaNonGoduta
		{
			get { return codpresfestivitanongoduta; }
			set {
				codpresfestivitanongoduta = value;
				OnPropertyChanged("CodPresFestivitaNonGoduta");
			}
		}

		public int? CodPresFestivo
		{
			get { return codpresfestivo; }
			set {
				codpresfestivo = value;
				OnPropertyChanged("CodPresFestivo");
			}
		}

		public int? CodPresFestivoDomenica
		{
			get { return codpresfestivodomenica; }
			set {
				codpresfestivodomenica = value;
				OnPropertyChanged("CodPresFestivoDomenica");
			}
		}

		public int? CodPresNotturno
		{
			get { return codpresnotturno; }
			set {
				codpresnotturno = value;
				OnPropertyChanged("CodPresNotturno");
			}
		}

		public int? CodPresNotturnoFestivo
		{
			get { return codpresnotturnofestivo; }
			set {
				codpresnotturnofestivo = value;
				OnPropertyChanged("CodPresNotturnoFestivo");
			}
		}

		public int? CodPresStraordinario
		{
			get { return codpresstraordinario; }
			set {
				codpresstraordinario = value;
				OnPropertyChanged("CodPresStraordinario");
			}
		}

		public int? CodPresStraordinarioSuccessivo
		{
			get { return codpresstraordinariosuccessivo; }
			set {
				codpresstraordinariosuccessivo = value;
				OnPropertyChanged("CodPresStraordinarioSuccessivo");
			}
		}

		public int? CodPresStraordinarioNotturno
		{
			get { return codpresstraordinarionotturno; }
			set {
				codpresstraordinarionotturno = value;
				OnPropertyChanged("CodPresStraordinarioNotturno");
			}
		}

		public int? CodPresStraordinarioNotturnoSuccessivo
		{
			get { return codpresstraordinarionotturnosuccessivo; }
			set {
				codpresstraordinarionotturnosuccessivo = value;
				OnPropertyChanged("CodPresStraordinarioNotturnoSuccessivo");
			}
		}

		public int? CodPresStraordinarioSabato
		{
			get { return codpresstraordinariosabato; }
			set {
				codpresstraordinariosabato = value;
				OnPropertyChanged("CodPresStraordinarioSabato");
			}
		}

		public int? CodPresStraordinarioSabatoSuccessivo
		{
			get { return codpresstraordinariosabatosuccessivo; }
			set {
				codpresstraordinariosabatosuccessivo = value;
				OnPropertyChanged("CodPresStraordinarioSabatoSuccessivo");
			}
		}

		public TimeSpan? OraFineGiornata
		{
			get { return orafinegiornata; }
			set {
				orafinegiornata = value;
				// As with the other setters, the field is written before OnPropertyChanged runs,
				// so code reacting to the call reads the new value.
				OnPropertyChanged("OraFineGiornata");
			}
		}

		public TimeSpan? OraIngressoTraslata
		{
			get { return oraingressotraslata; }
			set {
				oraingressotraslata = value;
				OnPropertyChanged("OraIngressoTraslata");
			}
		}

		public TimeSpan? OreLimiteStraordinario
		{
			get { return orelimitestraordinario; }
			set {
				orelimitestraordinario = value;
				OnPropertyChanged("OreLimiteStraordinario");
			}
		}

		public int? CodPresLimiteStraordinario
		{
			get { return codpreslimitestraordinario; }
			set {
				codpreslimitestraordinario = value;
				OnPropertyChanged("CodPresLimiteStraordinario");
			}
		}

		public TimeSpan? OraInizioNotturnoConIntervallo
		{
			get { return orainizionotturnoconintervallo; }
			set {
				orainizionotturnoconintervallo = value;
				OnPropertyChanged("OraInizioNotturnoConIntervallo");
			}
		}

		/// <summary>
		/// LunghezzaMax(10) is only metadata on the property; the setter itself accepts a string of
		/// any length, so enforcing the 10 depends on code that reads the attribute.
		/// </summary>
		[LunghezzaMax(10)]
		public string TipoEsportazione
		{
			get { return tipoesportazione; }
			set {
				tipoesportazione = value;
				OnPropertyChanged("TipoEsportazione");
			}
		}

		/// <summary>
		/// The same applies here with a limit of 40 characters: a longer string is still stored by
		/// the setter.
		/// </summary>
		[LunghezzaMax(40)]
		public string PercorsoFile
		{
			get { return percorsofile; }
			set {
				percorsofile = value;
				OnPropertyChanged("PercorsoFile");
			}
		}

		public int? CodPresPerRiposoSettimanale
		{
			get { return codpresperripososettimanale; }
			set {
				codpresperripososettimanale = value;
				OnPropertyChanged("CodPresPerRiposoSettimanale");
			}
		}

		public bool? swStatisticheDecimali
		{
			get { return swstatistichedecimali; }
			set {
				swstatistichedecimali = value;
				OnPropertyChanged("swStatisticheDecimali");
			}
		}

		public bool? swSabatoStraordinario
		{
			get { return swsabatostraordinario; }
			set {
				swsabatostraordinario = value;
				OnPropertyChanged("swSabatoStraordinario");
			}
		}

		public bool? swDomenicaOrdinario
		{
			get { return swdomenicaordinario; }
			set {
				swdomenicaordinario = value;
				OnPropertyChanged("swDomenicaOrdinario");
			}
		}

		public int? CodPresStraordinarioFestivo
		{
			get { return codpresstraordinariofestivo; }
			set {
				codpresstraordinariofestivo = value;
				OnPropertyChanged("CodPresStraordinarioFestivo");
			}
		}

		public int? CodPresStraordinarioFestivoNotturno
		{
			get { return codpresstraordinariofestivonotturno; }
			set {
				codpresstraordinariofestivonotturno = value;
				// This is the last property; adding a field means adding a matching property that
				// calls OnPropertyChanged with its own name in the same way.
				OnPropertyChanged("CodPresStraordinarioFestivoNotturno");
			}
		}


		#endregion

	}

}
