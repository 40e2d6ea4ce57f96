/*
 * Describes a five-level price structure: Listinovendita holds Prezzinetti, which hold
 * Prezzinettiperiodi, which hold Prezzinettiarticoli, which hold Prezzinettiscaglioni, each level
 * through an ObservableCollection. Below Prezzinetti, each child carries its parent's id
 * (IdPrezziNetti, IdPrezziNettiPeriodo, IdPrezziNettiArticoli). None of these classes creates its
 * collection, so each list stays null until a caller assigns it.
 */
using System;
using System.Collections.ObjectModel;

namespace LibreriaMagazzino.Model
{
	public class Listinovendita
	{
		public int Id { get; set; }
		public short IdAzienda { get; set; }
		public string Codice { get; set; }
		public string Descrizione { get; set; }
		public int? IdListinoBase { get; set; }
		public int? IdListinoAlternativo { get; set; }
		public int? IdListinoVenditaAlternativo { get; set; }
		public bool? swCumuloPrezziSconto { get; set; }
		public bool? swInversionePrezzoAcquisto { get; set; }
		public ObservableCollection<Prezzinetti> ListaPrezziNetti { get; set; }
	}


	/// <summary>
	/// Has no id field for the owning Listinovendita; only CodiceListino and IdAzienda are stored
	/// here.
	/// </summary>
	public class Prezzinetti
	{
		public int Id { get; set; }
		public short IdAzienda { get; set; }
		public string CodiceListino { get; set; }
		public int? IdFornitore { get; set; }
		public string Descrizione { get; set; }
		public bool swPrezziIvati { get; set; }
		public ObservableCollection<Prezzinettiperiodi> ListaPrezziNettiPeriodi { get; set; }
	}

	public class Prezzinettiperiodi
	{
		public int Id { get; set; }
		public int IdPrezziNetti { get; set; }
		/// <summary>
		/// Both bounds of a period are non-nullable, so every period must have a start and an end
		/// date.
		/// </summary>
		public DateTime DataInizioValidita { get; set; }
		public DateTime DataFineValidita { get; set; }
		public ObservableCollection<Prezzinettiarticoli> ListaPrezziNettiArticoli { get; set; }
	}

	public class Prezzinettiarticoli
	{
		public int Id { get; set; }
		public int IdPrezziNettiPeriodo { get; set; }
		public int IdArticolo { get; set; }
		public int? IdRaggruppamentoTaglie { get; set; }
		public int? IdColore { get; set; }
		public decimal? tcSovraprezzo { get; set; }
		public int? tcTagliaSovrapprezzo { get; set; }
		public ObservableCollection<Prezzinettiscaglioni> ListaPrezziNettiScaglioni { get; set; }
	}

	public class Prezzinettiscaglioni
	{
		public int Id { get; set; }
		public int IdPrezziNettiArticoli { get; set; }
		/// <summary>
		/// The tier quantity and price are both nullable, so a tier can exist without either value.
		/// </summary>
		public decimal? QuantitaScaglione { get; set; }
		public decimal? PrezzoScaglione { get; set; }
	}

}
