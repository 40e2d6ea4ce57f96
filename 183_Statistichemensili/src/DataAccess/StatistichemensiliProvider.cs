/*
 * Loads lookup lists and warehouse movement rows from the shared database context for the company
 * in InfoGlobali.IdAziendaCorrente and copies each entity into the local model types with
 * GestioneDB.CopiaProprieta. Each method opens and disposes its own LibreriaDBContext, so calls
 * share no state and can run in any order. The three list loaders put an empty model object first,
 * then the copied rows. GetMovimenti filters movements partly in the database query and partly in
 * memory.
 */
using System.Linq;
namespace Statistichemensili.DataAccess
{
	using System.Collections.ObjectModel;
	using System.Windows.Forms.Design;
	using Libreria;
	using Libreria.DataContext;
	using Libreria.Model;
	using Microsoft.EntityFrameworkCore;
	using Statistichemensili.Model;

	public class StatistichemensiliProvider
	{
		public StatistichemensiliProvider()
		{

		}

		public ObservableCollection<Aziendeappaltocommessa> CaricaCommesse()
		{
			// The blank first entry is added before any database row, so the returned list holds
			// one item even when the company has no rows.
			ObservableCollection<Aziendeappaltocommessa> Newlista = new ObservableCollection<Aziendeappaltocommessa>();
			Aziendeappaltocommessa newdati = new Aziendeappaltocommessa();
			Newlista.Add(newdati);
			using (LibreriaDBContext dbcontext = new LibreriaDBContext())
			{
				// Only contract orders whose parent company matches the current company are
				// loaded.
				var TimecardDl = dbcontext.aziendeappaltocommessa.Where(x => x.aziendeappalto.IdAzienda == InfoGlobali.IdAziendaCorrente);

				foreach (Libreria.Model.aziendeappaltocommessa itemoperatori in TimecardDl)
				{
					newdati = new Aziendeappaltocommessa();
					GestioneDB.CopiaProprieta<Libreria.Model.aziendeappaltocommessa, Statistichemensili.Model.Aziendeappaltocommessa>(itemoperatori, newdati);
					Newlista.Add(newdati);
				}
				return Newlista;
			}
		}
		public ObservableCollection<Model.Aziendecantieri> CaricaCantieri()
		{
			ObservableCollection<Aziendecantieri> Newlista = new ObservableCollection<Aziendecantieri>();
			Aziendecantieri newdati = new Aziendecantieri();
			Newlista.Add(newdati);
			using (LibreriaDBContext dbcontext = new LibreriaDBContext())
			{
				var TimecardDl = dbcontext.aziendecantieri.Where(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente);
				foreach (Libreria.Model.aziendecantieri itemoperatori in TimecardDl)
				{
					newdati = new Statistichemensili.Model.Aziendecantieri();
					GestioneDB.CopiaProprieta<Libreria.Model.aziendecantieri, Statistichemensili.Model.Aziendecantieri>(itemoperatori, newdati);
					Newlista.Add(newdati);
				}
				return Newlista;
			}
		}
		public ObservableCollection<Model.Centricosto> CaricaCentriCosto()
		{
			ObservableCollection<Centricosto> Newlista = new ObservableCollection<Centricosto>();
			Centricosto newdati = new Centricosto();
			Newlista.Add(newdati);
			using (LibreriaDBContext dbcontext = new LibreriaDBContext())
			{
				// Unlike the other loaders, cost centres are read without a company filter.
				foreach (Libreria.Model.centricosto itemoperatori in dbcontext.centricosto)
				{
					newdati = new Statistichemensili.Model.Centricosto();
					GestioneDB.CopiaProprieta<Libreria.Model.centricosto, Statistichemensili.Model.Centricosto>(itemoperatori, newdati);
					Newlista.Add(newdati);
				}
				return Newlista;
			}
		}

		internal ObservableCollection<Statistichemensili.Model.ListaMovimenti> GetMovimenti(int? StampaEsercizio, int? StampaEsercizioPrecedente, string StampaTipoRichiesta, int? StampaIdDeposito, int? StampaIdArticolo, 
			short StampaSezionale, int? StampaIdClifor,int? IdAppaltoCommessaFiltro, int? IdCantiereFiltro, int? IdCentroCostoFiltro, bool StampaDestinazioni, bool swConfrontoAnnoPrecedente, bool swPrezziIvati)
		{
			ObservableCollection<Statistichemensili.Model.ListaMovimenti> ListaMovimento = new ObservableCollection<Statistichemensili.Model.ListaMovimenti>();
			using (var dbcontext = new Libreria.DataContext.LibreriaDBContext())
			{
				// imposta il timeout del database
				dbcontext.Database.SetCommandTimeout(600); // 10 minuti

				// These conditions run in the database; ToList materializes the projection, so the
				// loop below filters in memory. A "E" request type keeps both kinds, while any
				// other value must match exactly; either way only "C" and "F" documents survive.
				var tRepository = dbcontext.movimentimagazzinoarticoli
					.Where(movmag => movmag.movimentimagazzino.IdAzienda == InfoGlobali.IdAziendaCorrente)
					.Where(movmag => movmag.IdDocumentoMagazzino == movmag.movimentimagazzino.IdDocumentiMagazzino)
					.Where(movmag => (StampaTipoRichiesta == "E" || movmag.movimentimagazzino.documentimagazzino.TipoRichiesta == StampaTipoRichiesta) &&
					(movmag.movimentimagazzino.documentimagazzino.TipoRichiesta == "C" || movmag.movimentimagazzino.documentimagazzino.TipoRichiesta == "F"))
					.Where(movmag => movmag.IdDeposito == StampaIdDeposito)
					.Where(movmag => movmag.IdArticolo != null)
					.Where(movmag => StampaSezionale == 0 || movmag.movimentimagazzino.Sezionale == StampaSezionale)
					.Where(movmag => movmag.IdArticolo != null)
					.Where(movmag => IdAppaltoCommessaFiltro == null || IdAppaltoCommessaFiltro == movmag.movimentimagazzino.IdAppaltoCommessa)
					.Where(movmag => IdCantiereFiltro == null || IdCantiereFiltro == movmag.movimentimagazzino.IdCantiere)
					.Where(movmag => IdCentroCostoFiltro == null || IdCentroCostoFiltro == movmag.movimentimagazzino.IdCentroCosto)
					.Select(movmag => new
					{
						movmag.Id,
						movmag.movimentimagazzino.Sezionale,
						movmag.movimentimagazzino.DataDocumento,
						movmag.movimentimagazzino.documentimagazzino.TipoRichiesta,
						movmag.movimentimagazzino.IdClifor,
						movmag.IdDocumentoMagazzino,
						movmag.TipoRigo,
						movmag.IdArticolo,
						movmag.Quantita,
						movmag.TotaleImponibile,
						movmag.Totale,
						movmag.movimentimagazzino.IdDestinazione,
						idtmovmag = movmag.movimentimagazzino.Id,
						movmag.movimentimagazzino.IdAgente,

					}).ToList();

				foreach (var dr in tRepository)
				{
					// Each row starts as accepted and any failing check below rejects it; no later
					// check re-accepts it except the year comparison block.
					bool swAggiunge = true;
					// base
					if (!FunzioniNumeriche.IsNullOrZero(StampaEsercizio) && dr.DataDocumento.Year != StampaEsercizio && !swConfrontoAnnoPrecedente)
						swAggiunge = false;
					// per confronto anni
					if (swConfrontoAnnoPrecedente)
					{
						// In comparison mode the base year check is overridden: a row is accepted
						// only if its year equals StampaEsercizio or StampaEsercizioPrecedente,
						// but the article and customer checks that follow can still reject it.
						swAggiunge = false;
						if (dr.DataDocumento.Year == StampaEsercizio ||
							dr.DataDocumento.Year == StampaEsercizioPrecedente)
							swAggiunge = true;
					}
					// pezzo
					if (!FunzioniNumeriche.IsNullOrZero(StampaIdArticolo) && dr.IdArticolo != StampaIdArticolo)
						swAggiunge = false;

					// cliente
					if (!FunzioniNumeriche.IsNullOrZero(StampaIdClifor) && dr.IdClifor != StampaIdClifor)
						swAggiunge = false;
					if (dr.TipoRichiesta != "C" && dr.TipoRichiesta != "F")
						swAggiunge = false;
					if (swAggiunge == true)
					{
						Statistichemensili.Model.ListaMovimenti newdati = new Statistichemensili.Model.ListaMovimenti();
						// Properties are copied from the anonymous projection by name, so the
						// projected names must match those of ListaMovimenti.
						GestioneDB.CopiaProprieta(dr, newdati);
						// With VAT-inclusive prices the total is written into TotaleImponibile, so
						// consumers of that field receive the gross amount instead of the taxable
						// one.
						if (swPrezziIvati == true)
							newdati.TotaleImponibile = dr.Totale;
						// Clearing the destination makes rows for the same customer
						// indistinguishable by destination when destinations are not requested.
						if (StampaDestinazioni == false)
							newdati.IdDestinazione = null;
						ListaMovimento.Add(newdati);
					}
				}
				return ListaMovimento;
			}
		}

		internal string LeggiDestinazione(int? idclifor, int? iddestinazione)
		{
			string tDescrizione = string.Empty;
			using (LibreriaDBContext dbcontext = new LibreriaDBContext())
			{
				// The lookup uses only the destination id; the idclifor argument does not take
				// part in the query.
				var TimecardDl = dbcontext.clifordestinazioni.Where(Tdestinazioni => Tdestinazioni.Id == iddestinazione);

				// Only the first match is used, since the loop breaks after one row; with no match
				// the empty string from tDescrizione is returned.
				foreach (var itemoperatori in TimecardDl.Select(Tdestinazioni => new { Descrizione = Tdestinazioni.anagrafica.RagionprineVane }).ToList())
				{
					tDescrizione = itemoperatori.Descrizione;
					break;
				}
			}
			return tDescrizione;
		}
	}		
}
